' Creates the starting rows for a new salmali, typed in TextBoxX1, from two sources: a fixed set
' of default pish_farz rows, and set-up rows copied from an existing salmali picked by name in
' ComboBox1. sabt_kSh writes the fixed rows first and then looks up the source salmali's code in
' sal_mali. It then runs one select-and-insert pass per table, in a set order. Each pass reads the
' source rows into the shared dtabt field and writes them back under the target salmali, with
' code_a, code_sh, code_b, code_da and code_dy taken from the form's fields or from set_data.
' NumOrNull keeps blank or NULL cells as database NULLs where a copied column must not turn into
' 0.
Option Compare Text
Imports System.Data.SqlClient

Partial Public Class Form_salmali
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does nothing unless ComboBox1 holds a non-blank name. After the fixed pish_farz rows are
    ''' written and the source salmali is looked up, the order matters. The r=31/32 rows, the
    ''' goroh_hasab to sharh tables and three relation tables are copied only when exactly one
    ''' sal_mali row matches. The check-book, group and budget copies that follow need only one
    ''' match. No value is returned. An error in a block without a Try ends the method part-way,
    ''' after the earlier inserts have already run.
    ''' </summary>
    Private Sub sabt_kSh()

        ' Option Compare Text makes this comparison ignore case, which changes nothing against an
        ' empty string. Text of only spaces also counts as blank after Trim. In that case the
        ' method writes nothing at all, not even the fixed rows.
        If Trim(ComboBox1.Text) = "" Then
        Else
            ' NoeMali, read from set_narmafzar, decides which fixed rows go into pish_farz. The
            ' value 4 gets two rows, r=1 and r=2, both under code_h 503001. Any other value gets
            ' the eight rows of the Else branch.
            If set_narmafzar.NoeMali = 4 Then
                ' Every insert in this method builds its own SqlCommand and asks
                ' ClsFunction.setcon for its connection. Nothing here opens, closes or disposes
                ' that connection. These fixed inserts have no Try, so a failing one throws out of
                ' the method and skips every copy below it.
                Dim cmd7 As New SqlCommand()
                cmd7.Connection = ClsFunction.setcon()
                cmd7.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(" _
            + "@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                ' The fixed rows store salmali as the trimmed text, while most copied rows below
                ' use Val of the same text. For " 12 " both give 12. For "12x", however, these
                ' rows get the string "12x" while Val yields 12, so the two groups of rows can
                ' disagree when the text is not purely numeric.
                cmd7.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                ' r numbers the fixed rows within one salmali. This branch uses 1 and 2 and the
                ' Else branch uses 1 to 8. The copies further down add rows 31 and 32 taken from
                ' the source salmali.
                cmd7.Parameters.AddWithValue("@r", 1)
                cmd7.Parameters.AddWithValue("@code_h", "503001")
                cmd7.Parameters.AddWithValue("@name_h", "سود و زیان سال جاری")
                cmd7.Parameters.AddWithValue("@code_g", 5)
                cmd7.Parameters.AddWithValue("@code_k", 3)
                cmd7.Parameters.AddWithValue("@code_m", 1)
                cmd7.Parameters.AddWithValue("@code_t", 0)
                ' The five code parameters come from the form's own fields. They are the same
                ' values the source lookup below filters on, so the fixed rows sit under the same
                ' code set as the copied ones.
                cmd7.Parameters.AddWithValue("@code_a", code_a)
                cmd7.Parameters.AddWithValue("@code_sh", code_sh)
                cmd7.Parameters.AddWithValue("@code_b", code_b)
                cmd7.Parameters.AddWithValue("@code_da", code_da)
                cmd7.Parameters.AddWithValue("@code_dy", code_dy)
                ' Runs at once. This method starts no transaction, so if a later insert fails, the
                ' rows already written here are not undone by this code.
                cmd7.ExecuteNonQuery()


                ' Second fixed row for NoeMali 4. It keeps the same code_h and code_m as the
                ' first, with r=2, code_k 2 and its own name_h label.
                Dim cmd8 As New SqlCommand()
                cmd8.Connection = ClsFunction.setcon()
                cmd8.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(" _
                   + "@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd8.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd8.Parameters.AddWithValue("@r", 2)
                cmd8.Parameters.AddWithValue("@code_h", "503001")
                cmd8.Parameters.AddWithValue("@name_h", "سود و زیان انباشته")
                cmd8.Parameters.AddWithValue("@code_g", 5)
                cmd8.Parameters.AddWithValue("@code_k", 2)
                cmd8.Parameters.AddWithValue("@code_m", 1)
                cmd8.Parameters.AddWithValue("@code_t", 0)
                cmd8.Parameters.AddWithValue("@code_a", code_a)
                cmd8.Parameters.AddWithValue("@code_sh", code_sh)
                cmd8.Parameters.AddWithValue("@code_b", code_b)
                cmd8.Parameters.AddWithValue("@code_da", code_da)
                cmd8.Parameters.AddWithValue("@code_dy", code_dy)
                cmd8.ExecuteNonQuery()

            Else
                ' Eight fixed rows for every NoeMali other than 4. They are written in the order
                ' r=2, r=1, then r=3 to r=8, so the order of insertion differs from the order of
                ' r.
                Dim cmd7 As New SqlCommand()
                cmd7.Connection = ClsFunction.setcon()
                cmd7.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(" _
            + "@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd7.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd7.Parameters.AddWithValue("@r", 2)
                ' In this branch code_h lines up with the separate codes: code_g as one digit,
                ' code_k as two digits and code_m as three. For example, 5, 10 and 10 give 5, 10,
                ' 010, that is 510010. Likewise 9, 15 and 1 give 915001 further down.
                cmd7.Parameters.AddWithValue("@code_h", "510010")
                cmd7.Parameters.AddWithValue("@name_h", "مازاد درآمد بر هزینه پایان دوره")
                cmd7.Parameters.AddWithValue("@code_g", 5)
                cmd7.Parameters.AddWithValue("@code_k", 10)
                cmd7.Parameters.AddWithValue("@code_m", 10)
                cmd7.Parameters.AddWithValue("@code_t", 0)
                cmd7.Parameters.AddWithValue("@code_a", code_a)
                cmd7.Parameters.AddWithValue("@code_sh", code_sh)
                cmd7.Parameters.AddWithValue("@code_b", code_b)
                cmd7.Parameters.AddWithValue("@code_da", code_da)
                cmd7.Parameters.AddWithValue("@code_dy", code_dy)
                cmd7.ExecuteNonQuery()

                ' Pairs with the row before it: same code_h 510010 and the same codes, but r=1 and
                ' a different name_h label.
                Dim cmd8 As New SqlCommand()
                cmd8.Connection = ClsFunction.setcon()
                cmd8.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(" _
                   + "@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd8.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd8.Parameters.AddWithValue("@r", 1)
                cmd8.Parameters.AddWithValue("@code_h", "510010")
                cmd8.Parameters.AddWithValue("@name_h", "مازاد درآمد بر هزینه اول دوره")
                cmd8.Parameters.AddWithValue("@code_g", 5)
                cmd8.Parameters.AddWithValue("@code_k", 10)
                cmd8.Parameters.AddWithValue("@code_m", 10)
                cmd8.Parameters.AddWithValue("@code_t", 0)
                cmd8.Parameters.AddWithValue("@code_a", code_a)
                cmd8.Parameters.AddWithValue("@code_sh", code_sh)
                cmd8.Parameters.AddWithValue("@code_b", code_b)
                cmd8.Parameters.AddWithValue("@code_da", code_da)
                cmd8.Parameters.AddWithValue("@code_dy", code_dy)
                cmd8.ExecuteNonQuery()

                ' Rows r=3 to r=8 come in pairs. An odd r goes under code_k 15 with code_h 9150xx,
                ' and the next even r goes under code_k 16 with code_h 9160xx. The three pairs use
                ' code_m 1, 2 and 3. None of r, code_k, code_m or code_h is derived from another,
                ' so a new pair must keep all four consistent by hand.
                Dim cmd9 As New SqlCommand()
                cmd9.Connection = ClsFunction.setcon()
                cmd9.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(" _
                   + "@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd9.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd9.Parameters.AddWithValue("@r", 3)
                cmd9.Parameters.AddWithValue("@code_h", "915001")
                cmd9.Parameters.AddWithValue("@name_h", "اسناد دریافتنی نزد صندوق")
                cmd9.Parameters.AddWithValue("@code_g", 9)
                cmd9.Parameters.AddWithValue("@code_k", 15)
                cmd9.Parameters.AddWithValue("@code_m", 1)
                cmd9.Parameters.AddWithValue("@code_t", 0)
                cmd9.Parameters.AddWithValue("@code_a", code_a)
                cmd9.Parameters.AddWithValue("@code_sh", code_sh)
                cmd9.Parameters.AddWithValue("@code_b", code_b)
                cmd9.Parameters.AddWithValue("@code_da", code_da)
                cmd9.Parameters.AddWithValue("@code_dy", code_dy)
                cmd9.ExecuteNonQuery()

                Dim cmd10 As New SqlCommand()
                cmd10.Connection = ClsFunction.setcon()
                cmd10.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(" _
                   + "@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd10.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd10.Parameters.AddWithValue("@r", 4)
                cmd10.Parameters.AddWithValue("@code_h", "916001")
                cmd10.Parameters.AddWithValue("@name_h", "طرف اسناد دریافتنی نزد صندوق")
                cmd10.Parameters.AddWithValue("@code_g", 9)
                cmd10.Parameters.AddWithValue("@code_k", 16)
                cmd10.Parameters.AddWithValue("@code_m", 1)
                cmd10.Parameters.AddWithValue("@code_t", 0)
                cmd10.Parameters.AddWithValue("@code_a", code_a)
                cmd10.Parameters.AddWithValue("@code_sh", code_sh)
                cmd10.Parameters.AddWithValue("@code_b", code_b)
                cmd10.Parameters.AddWithValue("@code_da", code_da)
                cmd10.Parameters.AddWithValue("@code_dy", code_dy)
                cmd10.ExecuteNonQuery()

                Dim cmd11 As New SqlCommand()
                cmd11.Connection = ClsFunction.setcon()
                cmd11.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(" _
                   + "@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd11.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd11.Parameters.AddWithValue("@r", 5)
                cmd11.Parameters.AddWithValue("@code_h", "915002")
                cmd11.Parameters.AddWithValue("@name_h", "اسناد دریافتنی نزد بانکها")
                cmd11.Parameters.AddWithValue("@code_g", 9)
                cmd11.Parameters.AddWithValue("@code_k", 15)
                cmd11.Parameters.AddWithValue("@code_m", 2)
                cmd11.Parameters.AddWithValue("@code_t", 0)
                cmd11.Parameters.AddWithValue("@code_a", code_a)
                cmd11.Parameters.AddWithValue("@code_sh", code_sh)
                cmd11.Parameters.AddWithValue("@code_b", code_b)
                cmd11.Parameters.AddWithValue("@code_da", code_da)
                cmd11.Parameters.AddWithValue("@code_dy", code_dy)
                cmd11.ExecuteNonQuery()

                Dim cmd12 As New SqlCommand()
                cmd12.Connection = ClsFunction.setcon()
                cmd12.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(" _
                   + "@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd12.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd12.Parameters.AddWithValue("@r", 6)
                cmd12.Parameters.AddWithValue("@code_h", "916002")
                cmd12.Parameters.AddWithValue("@name_h", "طرف اسناد دریافتنی نزد بانکها")
                cmd12.Parameters.AddWithValue("@code_g", 9)
                cmd12.Parameters.AddWithValue("@code_k", 16)
                cmd12.Parameters.AddWithValue("@code_m", 2)
                cmd12.Parameters.AddWithValue("@code_t", 0)
                cmd12.Parameters.AddWithValue("@code_a", code_a)
                cmd12.Parameters.AddWithValue("@code_sh", code_sh)
                cmd12.Parameters.AddWithValue("@code_b", code_b)
                cmd12.Parameters.AddWithValue("@code_da", code_da)
                cmd12.Parameters.AddWithValue("@code_dy", code_dy)
                cmd12.ExecuteNonQuery()

                ' Third pair, code_m 3: r=7 under 915003 here, and r=8 under 916003 in cmd13_2.
                Dim cmd13_1 As New SqlCommand()
                cmd13_1.Connection = ClsFunction.setcon()
                cmd13_1.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(" _
                   + "@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd13_1.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd13_1.Parameters.AddWithValue("@r", 7)
                cmd13_1.Parameters.AddWithValue("@code_h", "915003")
                cmd13_1.Parameters.AddWithValue("@name_h", "اسناد دریافتنی برگشتی")
                cmd13_1.Parameters.AddWithValue("@code_g", 9)
                cmd13_1.Parameters.AddWithValue("@code_k", 15)
                cmd13_1.Parameters.AddWithValue("@code_m", 3)
                cmd13_1.Parameters.AddWithValue("@code_t", 0)
                cmd13_1.Parameters.AddWithValue("@code_a", code_a)
                cmd13_1.Parameters.AddWithValue("@code_sh", code_sh)
                cmd13_1.Parameters.AddWithValue("@code_b", code_b)
                cmd13_1.Parameters.AddWithValue("@code_da", code_da)
                cmd13_1.Parameters.AddWithValue("@code_dy", code_dy)
                cmd13_1.ExecuteNonQuery()

                Dim cmd13_2 As New SqlCommand()
                cmd13_2.Connection = ClsFunction.setcon()
                cmd13_2.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(" _
                   + "@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd13_2.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd13_2.Parameters.AddWithValue("@r", 8)
                cmd13_2.Parameters.AddWithValue("@code_h", "916003")
                cmd13_2.Parameters.AddWithValue("@name_h", "طرف اسناد دریافتنی برگشتی")
                cmd13_2.Parameters.AddWithValue("@code_g", 9)
                cmd13_2.Parameters.AddWithValue("@code_k", 16)
                cmd13_2.Parameters.AddWithValue("@code_m", 3)
                cmd13_2.Parameters.AddWithValue("@code_t", 0)
                cmd13_2.Parameters.AddWithValue("@code_a", code_a)
                cmd13_2.Parameters.AddWithValue("@code_sh", code_sh)
                cmd13_2.Parameters.AddWithValue("@code_b", code_b)
                cmd13_2.Parameters.AddWithValue("@code_da", code_da)
                cmd13_2.Parameters.AddWithValue("@code_dy", code_dy)
                cmd13_2.ExecuteNonQuery()
            End If

            Dim sh_1 As String = ""

            sh_1 = "sh "
                ' Finds the source salmali by the name chosen in ComboBox1, within the form's code
                ' set. Single quotes in the name are doubled so the literal stays well formed: a'b
                ' becomes a''b. The N prefix keeps non-Latin text intact. The result goes into the
                ' form field dtab, whose first row and column supply the source code to every
                ' later select.
                dtab = objDbfunctions.FunQry("SELECT code from sal_mali   where name  =N'" + Replace(Trim(ComboBox1.Text), "'", "''") + "' " _
                                                + "and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "' ", ClsFunction.DataType.DataTable)
                ' dtabt is reused by every block below. Each select overwrites it, so a block must
                ' finish with its rows before the next select runs.
                Dim dtabt As DataTable

                ' The copies up to the end of this If need exactly one matching sal_mali row. With
                ' zero or several matches, this whole block is skipped.
                If dtab.Rows.Count = 1 Then
                    ' The source code is column 0 of the match, passed through Val and quoted back
                    ' into the SQL; a code of 12 gives salmali='12'. Only rows with r=31 are read.
                    dtabt = objDbfunctions.FunQry("SELECT *  from pish_farz  where  r=31 and  salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'" _
                                           + " and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'", ClsFunction.DataType.DataTable)
                    ' If the source has no r=31 row, nothing is inserted for it. If it has
                    ' several, only the first row returned is copied.
                    If dtabt.Rows.Count > 0 Then
                        Dim cmd14 As New SqlCommand()
                        cmd14.Connection = ClsFunction.setcon()
                        cmd14.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(" _
                            + "@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"

                        ' The new row keeps r=31 and the source's code_h, name_h and code_g to
                        ' code_t, as trimmed strings. It takes the target salmali and the form's
                        ' code fields.
                        cmd14.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                        cmd14.Parameters.AddWithValue("@r", 31)
                        cmd14.Parameters.AddWithValue("@code_h", dtabt.Rows(0).Item("code_h").ToString.Trim)
                        cmd14.Parameters.AddWithValue("@name_h", dtabt.Rows(0).Item("name_h").ToString.Trim)
                        cmd14.Parameters.AddWithValue("@code_g", dtabt.Rows(0).Item("code_g").ToString.Trim)
                        cmd14.Parameters.AddWithValue("@code_k", dtabt.Rows(0).Item("code_k").ToString.Trim)
                        cmd14.Parameters.AddWithValue("@code_m", dtabt.Rows(0).Item("code_m").ToString.Trim)
                        cmd14.Parameters.AddWithValue("@code_t", dtabt.Rows(0).Item("code_t").ToString.Trim)
                        cmd14.Parameters.AddWithValue("@code_a", code_a)
                        cmd14.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd14.Parameters.AddWithValue("@code_b", code_b)
                        cmd14.Parameters.AddWithValue("@code_da", code_da)
                        cmd14.Parameters.AddWithValue("@code_dy", code_dy)
                        ' Any error from this insert is ignored without a message, and the method
                        ' goes on to the r=32 copy.
                        Try

                            cmd14.ExecuteNonQuery()

                        Catch ex As Exception

                        End Try

                    End If

                    ' Same single-row copy for r=32: only the first r=32 row of the source is
                    ' copied, and an insert error is ignored silently.
                    dtabt = objDbfunctions.FunQry(" SELECT *  from pish_farz  where  r=32  and  salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'" _
                                         + " and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'", ClsFunction.DataType.DataTable)

                    If dtabt.Rows.Count > 0 Then
                        Dim cmd15 As New SqlCommand()
                        cmd15.Connection = ClsFunction.setcon()
                        cmd15.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(" _
                                   + "@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"

                        cmd15.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                        cmd15.Parameters.AddWithValue("@r", 32)
                        cmd15.Parameters.AddWithValue("@code_h", dtabt.Rows(0).Item("code_h").ToString.Trim)
                        cmd15.Parameters.AddWithValue("@name_h", dtabt.Rows(0).Item("name_h").ToString.Trim)
                        cmd15.Parameters.AddWithValue("@code_g", dtabt.Rows(0).Item("code_g").ToString.Trim)
                        cmd15.Parameters.AddWithValue("@code_k", dtabt.Rows(0).Item("code_k").ToString.Trim)
                        cmd15.Parameters.AddWithValue("@code_m", dtabt.Rows(0).Item("code_m").ToString.Trim)
                        cmd15.Parameters.AddWithValue("@code_t", dtabt.Rows(0).Item("code_t").ToString.Trim)
                        cmd15.Parameters.AddWithValue("@code_a", code_a)
                        cmd15.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd15.Parameters.AddWithValue("@code_b", code_b)
                        cmd15.Parameters.AddWithValue("@code_da", code_da)
                        cmd15.Parameters.AddWithValue("@code_dy", code_dy)
                        Try

                            cmd15.ExecuteNonQuery()

                        Catch ex As Exception

                        End Try
                    End If


                    ' Copies every goroh_hasab row of the source salmali. Values are read by
                    ' position from SELECT *, so Item(1) to Item(4) fill code_g, name_g, sharh and
                    ' noe_h only while the table keeps its column order. The loop has no Try, so
                    ' one failing row throws out of the method and skips everything after it.
                    dtabt = objDbfunctions.FunQry("SELECT *  from goroh_hasab  where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'" _
                    + " and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'", ClsFunction.DataType.DataTable)
                    If dtabt.Rows.Count > 0 Then

                        For A1WU As Integer = 0 To dtabt.Rows.Count - 1
                            Dim cmd2 As New SqlCommand()
                            cmd2.Connection = ClsFunction.setcon()
                            cmd2.CommandText = "insert into goroh_hasab(salmali,code_g,name_g,sharh,noe_h,code_a,code_sh,code_b,code_da,code_dy)values(" _
                                 + "@salmali,@code_g,@name_g,@sharh,@noe_h,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                            ' Here salmali is Val of the target text, a Double. The fixed rows
                            ' above used the trimmed string instead.
                            cmd2.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                            cmd2.Parameters.AddWithValue("@code_g", Val(dtabt.Rows(A1WU).Item(1).ToString))
                            cmd2.Parameters.AddWithValue("@name_g", Trim(dtabt.Rows(A1WU).Item(2).ToString))
                            cmd2.Parameters.AddWithValue("@sharh", Trim(dtabt.Rows(A1WU).Item(3).ToString))
                            cmd2.Parameters.AddWithValue("@noe_h", Trim(dtabt.Rows(A1WU).Item(4).ToString))
                            cmd2.Parameters.AddWithValue("@code_h", Trim(dtabt.Rows(A1WU).Item(5).ToString))
                            cmd2.Parameters.AddWithValue("@code_a", code_a)
                            cmd2.Parameters.AddWithValue("@code_sh", code_sh)
                            cmd2.Parameters.AddWithValue("@code_b", code_b)
                            cmd2.Parameters.AddWithValue("@code_da", code_da)
                            cmd2.Parameters.AddWithValue("@code_dy", code_dy)
                            cmd2.ExecuteNonQuery()

                        Next
                    End If

                    ' A NULL or blank amount or date cell is passed as NULL. A non-numeric one
                    ' still makes CDbl throw before the Try, which covers only ExecuteNonQuery,
                    ' and leaves the method, while an insert that fails only skips its own row.
                    dtabt = objDbfunctions.FunQry("SELECT * from moshakhasat_chek   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'" _
                                                   + " and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'", ClsFunction.DataType.DataTable)
                    If dtabt.Rows.Count > 0 Then

                        For A1WU As Integer = 0 To dtabt.Rows.Count - 1
                            Dim cmd14 As New SqlCommand()
                            cmd14.Connection = ClsFunction.setcon()
                            cmd14.CommandText = "insert into moshakhasat_chek( salmali, code_1, code_2, nomode, v_ch, h_ch, v_mab_a, h_mab_a, v_mab_h, h_mab_h, v_date_a, h_date_a, v_date_h, h_date_h, v_vagh, h_vagh, code_g, code_k, code_m, code_t, code_a,  code_sh, code_b, code_da, code_dy, chek, code_t2)values( @salmali, @code_1, @code_2, @nomode, @v_ch, @h_ch, @v_mab_a, @h_mab_a, @v_mab_h, @h_mab_h, @v_date_a, @h_date_a, @v_date_h, @h_date_h, @v_vagh, @h_vagh, @code_g, @code_k, @code_m, @code_t, @code_a,  @code_sh, @code_b, @code_da, @code_dy, @chek, @code_t2)"

                            cmd14.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                            cmd14.Parameters.AddWithValue("@code_1", Trim(dtabt.Rows(A1WU).Item("code_1").ToString))
                            cmd14.Parameters.AddWithValue("@code_2", Trim(dtabt.Rows(A1WU).Item("code_2").ToString))
                            cmd14.Parameters.AddWithValue("@nomode", Trim(dtabt.Rows(A1WU).Item("nomode").ToString))
                            ' With False, NumOrNull gives a Double for a filled cell and
                            ' DBNull.Value for a blank or NULL one. Each of these twelve columns
                            ' therefore keeps its NULLs instead of turning into 0, which Val would
                            ' produce.
                            cmd14.Parameters.AddWithValue("@v_ch", NumOrNull(dtabt.Rows(A1WU).Item("v_ch"), False))
                            cmd14.Parameters.AddWithValue("@h_ch", NumOrNull(dtabt.Rows(A1WU).Item("h_ch"), False))
                            cmd14.Parameters.AddWithValue("@v_mab_a", NumOrNull(dtabt.Rows(A1WU).Item("v_mab_a"), False))
                            cmd14.Parameters.AddWithValue("@h_mab_a", NumOrNull(dtabt.Rows(A1WU).Item("h_mab_a"), False))
                            cmd14.Parameters.AddWithValue("@v_mab_h", NumOrNull(dtabt.Rows(A1WU).Item("v_mab_h"), False))
                            cmd14.Parameters.AddWithValue("@h_mab_h", NumOrNull(dtabt.Rows(A1WU).Item("h_mab_h"), False))
                            cmd14.Parameters.AddWithValue("@v_date_a", NumOrNull(dtabt.Rows(A1WU).Item("v_date_a"), False))
                            cmd14.Parameters.AddWithValue("@h_date_a", NumOrNull(dtabt.Rows(A1WU).Item("h_date_a"), False))
                            cmd14.Parameters.AddWithValue("@v_date_h", NumOrNull(dtabt.Rows(A1WU).Item("v_date_h"), False))
                            cmd14.Parameters.AddWithValue("@h_date_h", NumOrNull(dtabt.Rows(A1WU).Item("h_date_h"), False))
                            cmd14.Parameters.AddWithValue("@v_vagh", NumOrNull(dtabt.Rows(A1WU).Item("v_vagh"), False))
                            cmd14.Parameters.AddWithValue("@h_vagh", NumOrNull(dtabt.Rows(A1WU).Item("h_vagh"), False))
                            cmd14.Parameters.AddWithValue("@code_g", Trim(dtabt.Rows(A1WU).Item("code_g").ToString))
                            cmd14.Parameters.AddWithValue("@code_k", Trim(dtabt.Rows(A1WU).Item("code_k").ToString))
                            cmd14.Parameters.AddWithValue("@code_m", Trim(dtabt.Rows(A1WU).Item("code_m").ToString))
                            cmd14.Parameters.AddWithValue("@code_t", Trim(dtabt.Rows(A1WU).Item("code_t").ToString))
                            cmd14.Parameters.AddWithValue("@code_a", code_a)
                            cmd14.Parameters.AddWithValue("@code_sh", code_sh)
                            cmd14.Parameters.AddWithValue("@code_b", code_b)
                            cmd14.Parameters.AddWithValue("@code_da", code_da)
                            cmd14.Parameters.AddWithValue("@code_dy", code_dy)
                            ' chek is passed as the raw cell object, so a NULL stays NULL and the
                            ' value keeps the type the select returned.
                            cmd14.Parameters.AddWithValue("@chek", dtabt.Rows(A1WU).Item("chek"))
                            cmd14.Parameters.AddWithValue("@code_t2", Trim(dtabt.Rows(A1WU).Item("code_t2").ToString))
                            Try

                                cmd14.ExecuteNonQuery()

                            Catch ex As Exception

                            End Try
                        Next
                    End If

                    ' moshakhasat_bank is selected by salmali alone, with no code_a to code_dy
                    ' filter, and its insert has no columns for those codes. Bank rows under every
                    ' code set of the source salmali are therefore copied.
                    dtabt = objDbfunctions.FunQry("SELECT *  from moshakhasat_bank   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' ", ClsFunction.DataType.DataTable)
                    If dtabt.Rows.Count > 0 Then

                        For A1WU As Integer = 0 To dtabt.Rows.Count - 1
                            Dim cmd14 As New SqlCommand()
                            cmd14.Connection = ClsFunction.setcon()
                            cmd14.CommandText = "insert into moshakhasat_bank(  salmali, code_g, code_k, code_m, code_t, code_t2, code_shobe, shomare_hesab, name_hesab, noe_hasab, format_chap_chek, chek)values( @salmali, @code_g, @code_k, @code_m, @code_t, @code_t2, @code_shobe, @shomare_hesab, @name_hesab, @noe_hasab, @format_chap_chek, @chek)"

                            cmd14.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                            cmd14.Parameters.AddWithValue("@code_g", Trim(dtabt.Rows(A1WU).Item("code_g").ToString))
                            cmd14.Parameters.AddWithValue("@code_k", Trim(dtabt.Rows(A1WU).Item("code_k").ToString))
                            cmd14.Parameters.AddWithValue("@code_m", Trim(dtabt.Rows(A1WU).Item("code_m").ToString))
                            cmd14.Parameters.AddWithValue("@code_t", Trim(dtabt.Rows(A1WU).Item("code_t").ToString))
                            cmd14.Parameters.AddWithValue("@code_t2", Trim(dtabt.Rows(A1WU).Item("code_t2").ToString))
                            ' Numeric columns go through Val. A NULL cell's empty string gives 0,
                            ' and text such as "3a" gives 3.
                            cmd14.Parameters.AddWithValue("@code_shobe", Val(dtabt.Rows(A1WU).Item("code_shobe").ToString))
                            cmd14.Parameters.AddWithValue("@shomare_hesab", Trim(dtabt.Rows(A1WU).Item("shomare_hesab").ToString))
                            cmd14.Parameters.AddWithValue("@name_hesab", Trim(dtabt.Rows(A1WU).Item("name_hesab").ToString))
                            cmd14.Parameters.AddWithValue("@noe_hasab", Val(dtabt.Rows(A1WU).Item("noe_hasab").ToString))
                            cmd14.Parameters.AddWithValue("@format_chap_chek", Val(dtabt.Rows(A1WU).Item("format_chap_chek").ToString))
                            cmd14.Parameters.AddWithValue("@chek", dtabt.Rows(A1WU).Item("chek"))
                            ' A failing bank row is skipped without a message, and the loop moves
                            ' on to the next row.
                            Try

                                cmd14.ExecuteNonQuery()

                            Catch ex As Exception

                            End Try
                        Next
                    End If

                    ' Copies kol_hasab rows. Items 1 to 6 are taken by position in the order
                    ' code_g, code_k, name_k, mahiat_h, code_h, sharh. No Try surrounds the
                    ' insert, so an error ends the method here.
                    dtabt = objDbfunctions.FunQry("SELECT * from kol_hasab   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'" _
                                               + " and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'", ClsFunction.DataType.DataTable)
                    If dtabt.Rows.Count > 0 Then

                        For A1WU As Integer = 0 To dtabt.Rows.Count - 1
                            Dim cmd6 As New SqlCommand()
                            cmd6.Connection = ClsFunction.setcon()
                            cmd6.CommandText = "insert into kol_hasab(salmali,code_g,code_k,name_k,mahiat_h,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy)values(" _
                                + "@salmali,@code_g,@code_k,@name_k,@mahiat_h,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                            cmd6.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                            cmd6.Parameters.AddWithValue("@code_g", Val(dtabt.Rows(A1WU).Item(1).ToString))
                            cmd6.Parameters.AddWithValue("@code_k", Val(dtabt.Rows(A1WU).Item(2).ToString))
                            cmd6.Parameters.AddWithValue("@name_k", Trim(dtabt.Rows(A1WU).Item(3).ToString))
                            cmd6.Parameters.AddWithValue("@mahiat_h", Trim(dtabt.Rows(A1WU).Item(4).ToString))
                            cmd6.Parameters.AddWithValue("@code_h", Trim(dtabt.Rows(A1WU).Item(5).ToString))
                            cmd6.Parameters.AddWithValue("@sharh", Trim(dtabt.Rows(A1WU).Item(6).ToString))
                            cmd6.Parameters.AddWithValue("@code_a", code_a)
                            cmd6.Parameters.AddWithValue("@code_sh", code_sh)
                            cmd6.Parameters.AddWithValue("@code_b", code_b)
                            cmd6.Parameters.AddWithValue("@code_da", code_da)
                            cmd6.Parameters.AddWithValue("@code_dy", code_dy)
                            cmd6.ExecuteNonQuery()
                        Next
                    End If

                    ' Copies moein_hasab rows by position. Items 1 to 8 feed code_g through sharh,
                    ' and Items 14 and 15 feed noe_vabaste and code_boje, so the source's column
                    ' order must keep those positions. Items 9 to 13 are not read; the code fields
                    ' come from the form instead.
                    dtabt = objDbfunctions.FunQry("SELECT * from moein_hasab   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'" _
                + " and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'", ClsFunction.DataType.DataTable)
                    If dtabt.Rows.Count > 0 Then

                        For A1WU As Integer = 0 To dtabt.Rows.Count - 1
                            Dim cmd5 As New SqlCommand()
                            cmd5.Connection = ClsFunction.setcon()
                            cmd5.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje)values(" _
                                + "@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje)"

                            cmd5.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                            cmd5.Parameters.AddWithValue("@code_g", Val(dtabt.Rows(A1WU).Item(1).ToString))
                            cmd5.Parameters.AddWithValue("@code_k", Val(dtabt.Rows(A1WU).Item(2).ToString))
                            cmd5.Parameters.AddWithValue("@code_m", Val(dtabt.Rows(A1WU).Item(3).ToString))
                            cmd5.Parameters.AddWithValue("@name_m", Trim(dtabt.Rows(A1WU).Item(4).ToString))
                            cmd5.Parameters.AddWithValue("@maheat_h", Trim(dtabt.Rows(A1WU).Item(5).ToString))
                            ' g_fahal goes in as the raw cell object, keeping NULLs and its
                            ' original type, unlike the Val and Trim conversions around it.
                            cmd5.Parameters.AddWithValue("@g_fahal", dtabt.Rows(A1WU).Item(6))
                            cmd5.Parameters.AddWithValue("@code_h", Trim(dtabt.Rows(A1WU).Item(7).ToString))
                            cmd5.Parameters.AddWithValue("@sharh", Trim(dtabt.Rows(A1WU).Item(8).ToString))
                            cmd5.Parameters.AddWithValue("@code_a", code_a)
                            cmd5.Parameters.AddWithValue("@code_sh", code_sh)
                            cmd5.Parameters.AddWithValue("@code_b", code_b)
                            cmd5.Parameters.AddWithValue("@code_da", code_da)
                            cmd5.Parameters.AddWithValue("@code_dy", code_dy)
                            ' noe_vabaste is passed as its string form, so a NULL becomes an empty
                            ' string rather than NULL.
                            cmd5.Parameters.AddWithValue("@noe_vabaste", dtabt.Rows(A1WU).Item(14).ToString)
                            cmd5.Parameters.AddWithValue("@code_boje", Trim(dtabt.Rows(A1WU).Item(15).ToString))
                            cmd5.ExecuteNonQuery()
                        Next
                    End If

                    ' tafsili_hasab rows are read sorted by code_g, code_k, code_m, code_t and
                    ' inserted in that order. Items 1 to 10 are read by index and the last two
                    ' columns by name.
                    dtabt = objDbfunctions.FunQry("SELECT * from tafsili_hasab   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'" _
                               + " and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "' order by code_g,code_k,code_m,code_t", ClsFunction.DataType.DataTable)

                    If dtabt.Rows.Count > 0 Then

                        For A1WU As Integer = 0 To dtabt.Rows.Count - 1
                            Dim cmd4 As New SqlCommand()
                            cmd4.Connection = ClsFunction.setcon()
                            cmd4.CommandText = "insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,sharh,g_fahal,code_h,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje)values(" _
                                + "@salmali,@code_g,@code_k,@code_m,@code_t,@name_t,@sharh,@g_fahal,@code_h,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje)"
                            cmd4.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                            cmd4.Parameters.AddWithValue("@code_g", Val(dtabt.Rows(A1WU).Item(1).ToString))
                            cmd4.Parameters.AddWithValue("@code_k", Val(dtabt.Rows(A1WU).Item(2).ToString))
                            cmd4.Parameters.AddWithValue("@code_m", Val(dtabt.Rows(A1WU).Item(3).ToString))
                            cmd4.Parameters.AddWithValue("@code_t", Val(dtabt.Rows(A1WU).Item(4).ToString))
                            cmd4.Parameters.AddWithValue("@name_t", Trim(dtabt.Rows(A1WU).Item(5).ToString))
                            cmd4.Parameters.AddWithValue("@sharh", Trim(dtabt.Rows(A1WU).Item(6).ToString))
                            ' g_fahal and m_h are passed as raw cells, so their NULLs and types
                            ' are kept.
                            cmd4.Parameters.AddWithValue("@g_fahal", dtabt.Rows(A1WU).Item(7))
                            cmd4.Parameters.AddWithValue("@code_h", Trim(dtabt.Rows(A1WU).Item(8).ToString))
                            cmd4.Parameters.AddWithValue("@m_h", dtabt.Rows(A1WU).Item(9))
                            cmd4.Parameters.AddWithValue("@maheat_h", Trim(dtabt.Rows(A1WU).Item(10).ToString))
                            cmd4.Parameters.AddWithValue("@code_a", code_a)
                            cmd4.Parameters.AddWithValue("@code_sh", code_sh)
                            cmd4.Parameters.AddWithValue("@code_b", code_b)
                            cmd4.Parameters.AddWithValue("@code_da", code_da)
                            cmd4.Parameters.AddWithValue("@code_dy", code_dy)
                            cmd4.Parameters.AddWithValue("@noe_vabaste", dtabt.Rows(A1WU).Item("noe_vabaste").ToString)
                            cmd4.Parameters.AddWithValue("@code_boje", Trim(dtabt.Rows(A1WU).Item("code_boje").ToString))
                            cmd4.ExecuteNonQuery()
                        Next
                    End If

                    ' Same copy for tafsili_hasab2, which has one extra position. Item(5) is
                    ' code_t2, and every later index is one higher than in tafsili_hasab.
                    dtabt = objDbfunctions.FunQry("SELECT * from tafsili_hasab2   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'" _
                              + " and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "' order by code_g,code_k,code_m,code_t", ClsFunction.DataType.DataTable)
                    If dtabt.Rows.Count > 0 Then

                        For A1WU As Integer = 0 To dtabt.Rows.Count - 1
                            Dim cmd4 As New SqlCommand()
                            cmd4.Connection = ClsFunction.setcon()
                            cmd4.CommandText = "insert into tafsili_hasab2 (salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,sharh,g_fahal,code_h,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje)values(" _
                                + "@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@name_t2,@sharh,@g_fahal,@code_h,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje)"
                            cmd4.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                            cmd4.Parameters.AddWithValue("@code_g", Val(dtabt.Rows(A1WU).Item(1).ToString))
                            cmd4.Parameters.AddWithValue("@code_k", Val(dtabt.Rows(A1WU).Item(2).ToString))
                            cmd4.Parameters.AddWithValue("@code_m", Val(dtabt.Rows(A1WU).Item(3).ToString))
                            cmd4.Parameters.AddWithValue("@code_t", Val(dtabt.Rows(A1WU).Item(4).ToString))
                            cmd4.Parameters.AddWithValue("@code_t2", Val(dtabt.Rows(A1WU).Item(5).ToString))
                            cmd4.Parameters.AddWithValue("@name_t2", Trim(dtabt.Rows(A1WU).Item(6).ToString))
                            cmd4.Parameters.AddWithValue("@sharh", Trim(dtabt.Rows(A1WU).Item(7).ToString))
                            cmd4.Parameters.AddWithValue("@g_fahal", dtabt.Rows(A1WU).Item(8))
                            cmd4.Parameters.AddWithValue("@code_h", Trim(dtabt.Rows(A1WU).Item(9).ToString))
                            cmd4.Parameters.AddWithValue("@m_h", dtabt.Rows(A1WU).Item(10))
                            cmd4.Parameters.AddWithValue("@maheat_h", Trim(dtabt.Rows(A1WU).Item(11).ToString))
                            cmd4.Parameters.AddWithValue("@code_a", code_a)
                            cmd4.Parameters.AddWithValue("@code_sh", code_sh)
                            cmd4.Parameters.AddWithValue("@code_b", code_b)
                            cmd4.Parameters.AddWithValue("@code_da", code_da)
                            cmd4.Parameters.AddWithValue("@code_dy", code_dy)
                            cmd4.Parameters.AddWithValue("@noe_vabaste", dtabt.Rows(A1WU).Item("noe_vabaste").ToString)
                            cmd4.Parameters.AddWithValue("@code_boje", Trim(dtabt.Rows(A1WU).Item("code_boje").ToString))
                            cmd4.ExecuteNonQuery()
                        Next
                    End If

                    ' Copies markaz_hazene rows. Here salmali is the trimmed target text, not Val
                    ' of it as in the tables just above.
                    dtabt = objDbfunctions.FunQry("SELECT * from markaz_hazene   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'" _
                                                   + " and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'", ClsFunction.DataType.DataTable)
                    If dtabt.Rows.Count > 0 Then

                        For A1WU As Integer = 0 To dtabt.Rows.Count - 1
                            Dim cmd As New SqlCommand()
                            cmd.Connection = ClsFunction.setcon()
                            cmd.CommandText = "insert into markaz_hazene(salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                            cmd.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                            cmd.Parameters.AddWithValue("@code_m", Val(dtabt.Rows(A1WU).Item(1).ToString))
                            cmd.Parameters.AddWithValue("@name_m", Trim(dtabt.Rows(A1WU).Item(2).ToString))
                            cmd.Parameters.AddWithValue("@sharh", Trim(dtabt.Rows(A1WU).Item(3).ToString))
                            ' gofl is converted with Val straight from the cell. A value of "1"
                            ' becomes 1, and any text after the leading number is dropped.
                            cmd.Parameters.AddWithValue("@gofl", Val(dtabt.Rows(A1WU).Item(4)))
                            cmd.Parameters.AddWithValue("@code_a", code_a)
                            cmd.Parameters.AddWithValue("@code_sh", code_sh)
                            cmd.Parameters.AddWithValue("@code_b", code_b)
                            cmd.Parameters.AddWithValue("@code_da", code_da)
                            cmd.Parameters.AddWithValue("@code_dy", code_dy)
                            cmd.ExecuteNonQuery()
                        Next
                    End If

                    ' The sharh table calls its code_sh column code_sha. The filter therefore
                    ' matches code_sha against the form's code_sh, and the insert puts the form
                    ' value in code_sha while code_sh gets the row's own Item(1).
                    dtabt = objDbfunctions.FunQry("SELECT * from sharh   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'" _
                                                   + " and code_a='" + code_a + "'  and code_sha='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'", ClsFunction.DataType.DataTable)
                    If dtabt.Rows.Count > 0 Then

                        For A1WU As Integer = 0 To dtabt.Rows.Count - 1
                            Dim cmd14 As New SqlCommand()
                            cmd14.Connection = ClsFunction.setcon()
                            cmd14.CommandText = "insert into sharh(salmali,code_sh,sharh,code_a,code_sha,code_b,code_da,code_dy)values(@salmali,@code_sh,@sharh,@code_a,@code_sha,@code_b,@code_da,@code_dy)"
                            cmd14.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                            cmd14.Parameters.AddWithValue("@code_sh", Val(dtabt.Rows(A1WU).Item(1).ToString))
                            cmd14.Parameters.AddWithValue("@sharh", Trim(dtabt.Rows(A1WU).Item(2).ToString))
                            cmd14.Parameters.AddWithValue("@code_a", code_a)
                            cmd14.Parameters.AddWithValue("@code_sha", code_sh)
                            cmd14.Parameters.AddWithValue("@code_b", code_b)
                            cmd14.Parameters.AddWithValue("@code_da", code_da)
                            cmd14.Parameters.AddWithValue("@code_dy", code_dy)
                            cmd14.ExecuteNonQuery()
                        Next
                    End If

                    ' This Try covers the select and the whole loop. An error shows its message
                    ' and abandons the remaining ertabat_groh_vabaste rows, but the method goes
                    ' on.
                    Try
                        ' Only source rows whose key is not yet present under the target salmali
                        ' are selected, so a second run does not copy them again. The key joins
                        ' code_g, code_k, code_m, code_t and code_groh. Each is cast to char(10),
                        ' which pads to ten characters: 1,2,3,0,5 becomes '1' plus nine spaces,
                        ' '/', '2' plus nine spaces and so on. Under the default null settings, a
                        ' NULL in any of these columns makes the key NULL. One NULL key on the
                        ' target side makes NOT IN match nothing.
                        dtabt = objDbfunctions.FunQry("SELECT * from ertabat_groh_vabaste   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'" _
                    + " and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'" _
        + " and (CAST(code_g as char(10))+'/' + CAST(code_k as char(10))+'/' + CAST(code_m as char(10)) +'/' + CAST(code_t as char(10))+'/' + CAST(code_groh as char(10)) ) not" _
        + " in ( select (CAST(code_g as char(10))+'/' + CAST(code_k as char(10))+'/' + CAST(code_m as char(10)) +'/' + CAST(code_t as char(10))+'/' + CAST(code_groh as char(10)) )" _
        + " from ertabat_groh_vabaste where salmali =" & Val(TextBoxX1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )", ClsFunction.DataType.DataTable)
                        If dtabt.Rows.Count > 0 Then
                            For A1WU As Integer = 0 To dtabt.Rows.Count - 1
                                Dim cmd80 As New SqlCommand()
                                cmd80.Connection = ClsFunction.setcon()
                                cmd80.CommandText = " insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)" _
                            + "values(@salmali,@code_groh,@code_g,@code_k,@code_m,@code_t,@code_t2,@ertabat,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy)"

                                cmd80.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                                ' Columns are read by name here, so this copy does not depend on
                                ' the table's column order.
                                cmd80.Parameters.AddWithValue("@code_groh", Val(dtabt.Rows(A1WU).Item("code_groh").ToString))
                                cmd80.Parameters.AddWithValue("@code_g", Val(dtabt.Rows(A1WU).Item("code_g").ToString))
                                cmd80.Parameters.AddWithValue("@code_k", Val(dtabt.Rows(A1WU).Item("code_k").ToString))
                                cmd80.Parameters.AddWithValue("@code_m", Val(dtabt.Rows(A1WU).Item("code_m").ToString))
                                cmd80.Parameters.AddWithValue("@code_t", Val(dtabt.Rows(A1WU).Item("code_t").ToString))
                                cmd80.Parameters.AddWithValue("@code_t2", Val(dtabt.Rows(A1WU).Item("code_t2").ToString))
                                cmd80.Parameters.AddWithValue("@ertabat", dtabt.Rows(A1WU).Item("ertabat"))
                                cmd80.Parameters.AddWithValue("@code_h", Trim(dtabt.Rows(A1WU).Item("code_h").ToString))
                                ' The insert takes its code fields from set_data, while the filter
                                ' above uses the form's code_a to code_dy. The copied rows land
                                ' under set_data's codes.
                                cmd80.Parameters.AddWithValue("@code_a", set_data.code_a)
                                cmd80.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                                cmd80.Parameters.AddWithValue("@code_b", set_data.code_b)
                                cmd80.Parameters.AddWithValue("@code_da", set_data.code_da)
                                cmd80.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                                cmd80.ExecuteNonQuery()
                            Next
                        End If
                    Catch ex As Exception
                        ' The message shows the text of the exception. Any rows after the failing
                        ' one are not copied.
                        Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End Try
                ' Errors in this block are swallowed without a message, and the remaining
                ' ertabat_zirgroh_vabaste rows are abandoned. The markaz copy that follows still
                ' runs.
                Try
                    ' The choice depends on NoeMali and on the first four characters of TextBoxX3
                    ' read as a number. For NoeMali 1 and text starting with 1400, Val gives 1400,
                    ' which is above 1399, so rows of every code_groh are considered. Otherwise,
                    ' including an empty TextBoxX3 where Val gives 0, rows with code_groh 8 are
                    ' left out. VB's And evaluates both sides here.
                    If set_narmafzar.NoeMali = 1 And Val(Mid(TextBoxX3.Text, 1, 4)) > 1399 Then
                        ' The NOT IN key adds code_zirgroh to the five columns used for
                        ' ertabat_groh_vabaste, again as ten-character padded parts joined by '/'.
                        dtabt = objDbfunctions.FunQry("SELECT * from ertabat_zirgroh_vabaste   where    salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'" _
                                       + " and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'" _
                           + " and (CAST(code_g as char(10))+'/' + CAST(code_k as char(10))+'/' + CAST(code_m as char(10)) +'/' + CAST(code_t as char(10))+'/' + CAST(code_groh as char(10)) +'/'+ cast(code_zirgroh as char(10))) not" _
           + " in ( select (CAST(code_g as char(10))+'/' + CAST(code_k as char(10))+'/' + CAST(code_m as char(10)) +'/' + CAST(code_t as char(10))+'/' + CAST(code_groh as char(10)) +'/'+ cast(code_zirgroh as char(10)))" _
           + " from ertabat_zirgroh_vabaste where salmali =" & Val(TextBoxX1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )", ClsFunction.DataType.DataTable)

                    Else
                        ' Same query with code_groh<>8 added. Apart from that, the filter and key
                        ' match the branch above.
                        dtabt = objDbfunctions.FunQry("SELECT * from ertabat_zirgroh_vabaste   where code_groh<>8 and   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'" _
                               + " and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'" _
                   + " and (CAST(code_g as char(10))+'/' + CAST(code_k as char(10))+'/' + CAST(code_m as char(10)) +'/' + CAST(code_t as char(10))+'/' + CAST(code_groh as char(10)) +'/'+ cast(code_zirgroh as char(10))) not" _
   + " in ( select (CAST(code_g as char(10))+'/' + CAST(code_k as char(10))+'/' + CAST(code_m as char(10)) +'/' + CAST(code_t as char(10))+'/' + CAST(code_groh as char(10)) +'/'+ cast(code_zirgroh as char(10)))" _
   + " from ertabat_zirgroh_vabaste where salmali =" & Val(TextBoxX1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )", ClsFunction.DataType.DataTable)

                    End If
                    If dtabt.Rows.Count > 0 Then
                        For A1WU As Integer = 0 To dtabt.Rows.Count - 1
                            Dim cmd130 As New SqlCommand()
                            cmd130.Connection = ClsFunction.setcon()
                            cmd130.CommandText = " insert into ertabat_zirgroh_vabaste (salmali, code_groh,code_zirgroh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy,code_v ,code_m1, code_m2, code_m3,sath,DarsadMoharekat,ShomareGroh,AdamJarime)" _
                                        + "values(@salmali,@code_groh,@code_zirgroh,@code_g,@code_k,@code_m,@code_t,@code_t2,@ertabat,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_v ,@code_m1, @code_m2, @code_m3,@sath,@DarsadMoharekat,@ShomareGroh,@AdamJarime)"

                            ' salmali is the trimmed target text, as in the other relation tables.
                            ' The numeric codes go through Val, and ertabat and AdamJarime are
                            ' passed as raw cells.
                            cmd130.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                            cmd130.Parameters.AddWithValue("@code_groh", Val(dtabt.Rows(A1WU).Item("code_groh").ToString))
                            cmd130.Parameters.AddWithValue("@code_zirgroh", Val(dtabt.Rows(A1WU).Item("code_zirgroh").ToString))
                            cmd130.Parameters.AddWithValue("@code_g", Val(dtabt.Rows(A1WU).Item("code_g").ToString))
                            cmd130.Parameters.AddWithValue("@code_k", Val(dtabt.Rows(A1WU).Item("code_k").ToString))
                            cmd130.Parameters.AddWithValue("@code_m", Val(dtabt.Rows(A1WU).Item("code_m").ToString))
                            cmd130.Parameters.AddWithValue("@code_t", Val(dtabt.Rows(A1WU).Item("code_t").ToString))
                            cmd130.Parameters.AddWithValue("@code_t2", Val(dtabt.Rows(A1WU).Item("code_t2").ToString))
                            cmd130.Parameters.AddWithValue("@ertabat", dtabt.Rows(A1WU).Item("ertabat"))
                            cmd130.Parameters.AddWithValue("@code_h", Trim(dtabt.Rows(A1WU).Item("code_h").ToString))
                            cmd130.Parameters.AddWithValue("@code_a", set_data.code_a)
                            cmd130.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                            cmd130.Parameters.AddWithValue("@code_b", set_data.code_b)
                            cmd130.Parameters.AddWithValue("@code_da", set_data.code_da)
                            cmd130.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                            cmd130.Parameters.AddWithValue("@code_v", Trim(dtabt.Rows(A1WU).Item("code_v").ToString))
                            cmd130.Parameters.AddWithValue("@code_m1", Val(dtabt.Rows(A1WU).Item("code_m1").ToString))
                            cmd130.Parameters.AddWithValue("@code_m2", Val(dtabt.Rows(A1WU).Item("code_m2").ToString))
                            cmd130.Parameters.AddWithValue("@code_m3", Val(dtabt.Rows(A1WU).Item("code_m3").ToString))
                            cmd130.Parameters.AddWithValue("@sath", Val(dtabt.Rows(A1WU).Item("sath").ToString))
                            cmd130.Parameters.AddWithValue("@DarsadMoharekat", Val(dtabt.Rows(A1WU).Item("DarsadMoharekat").ToString))
                            cmd130.Parameters.AddWithValue("@ShomareGroh", Val(dtabt.Rows(A1WU).Item("ShomareGroh").ToString))
                            cmd130.Parameters.AddWithValue("@AdamJarime", dtabt.Rows(A1WU).Item("AdamJarime"))
                            cmd130.ExecuteNonQuery()
                        Next
                    End If


                Catch ex As Exception

                End Try
                ' Copies ertabat_markaz_hazeine rows missing from the target, keyed on code_g to
                ' code_t plus code_mh, with the same padded '/' joining. Errors are swallowed
                ' silently and end only this copy.
                Try
                    dtabt = objDbfunctions.FunQry("SELECT * from ertabat_markaz_hazeine   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'" _
                      + " and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'" _
          + " and (CAST(code_g as char(10))+'/' + CAST(code_k as char(10))+'/' + CAST(code_m as char(10)) +'/' + CAST(code_t as char(10))+'/' + CAST(code_mh as char(10)) ) not" _
          + " in ( select (CAST(code_g as char(10))+'/' + CAST(code_k as char(10))+'/' + CAST(code_m as char(10)) +'/' + CAST(code_t as char(10))+'/' + CAST(code_mh as char(10)) )" _
          + " from ertabat_markaz_hazeine where salmali =" & Val(TextBoxX1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )", ClsFunction.DataType.DataTable)
                    If dtabt.Rows.Count > 0 Then
                        For A1WU As Integer = 0 To dtabt.Rows.Count - 1
                            Dim cmd20 As New SqlCommand()
                            cmd20.Connection = ClsFunction.setcon()
                            cmd20.CommandText = "insert into ertabat_markaz_hazeine (salmali,code_g,code_k,code_m,code_t,code_mh,ertabat,code_h,code_a,code_sh,code_b,code_da,code_dy)" _
                   + "values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_mh,@ertabat,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                            cmd20.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                            ' Positions are not in insert order here: Item(1) is code_mh, Items 2
                            ' to 5 are code_g to code_t, Item(6) is ertabat and Item(7) is code_h.
                            ' A change to the source columns must keep that mapping.
                            cmd20.Parameters.AddWithValue("@code_g", Val(dtabt.Rows(A1WU).Item(2).ToString))
                            cmd20.Parameters.AddWithValue("@code_k", Val(dtabt.Rows(A1WU).Item(3).ToString))
                            cmd20.Parameters.AddWithValue("@code_m", Val(dtabt.Rows(A1WU).Item(4).ToString))
                            cmd20.Parameters.AddWithValue("@code_t", Val(dtabt.Rows(A1WU).Item(5).ToString))
                            cmd20.Parameters.AddWithValue("@code_mh", Val(dtabt.Rows(A1WU).Item(1).ToString))
                            cmd20.Parameters.AddWithValue("@ertabat", Val(dtabt.Rows(A1WU).Item(6)))
                            ' Trim receives the cell object, which VB converts to a string first.
                            ' The form's code fields, not set_data's, go into this insert.
                            cmd20.Parameters.AddWithValue("@code_h", Trim(dtabt.Rows(A1WU).Item(7)))
                            cmd20.Parameters.AddWithValue("@code_a", code_a)
                            cmd20.Parameters.AddWithValue("@code_sh", code_sh)
                            cmd20.Parameters.AddWithValue("@code_b", code_b)
                            cmd20.Parameters.AddWithValue("@code_da", code_da)
                            cmd20.Parameters.AddWithValue("@code_dy", code_dy)
                            cmd20.ExecuteNonQuery()
                        Next
                    End If
                Catch ex As Exception

                End Try
            End If

                ' This copy and the ones after it run whether or not the name matched exactly one
                ' year. With no match they are skipped; with several rows, the first is taken as
                ' the source.
                If dtab.Rows.Count = 0 Then Exit Sub
                ' The explicit column list fixes the positions read below: Item(1) is code_g
                ' through Item(11) tadad, and code_t2 is read by name.
                dtabt = objDbfunctions.FunQry("SELECT salmali,code_g,code_k,code_m,code_t,code_h,name_h,code_dasta,name_dasta,sh_sh,sh_pa,tadad, code_t2 from test_moror_dastachek      where  salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'" _
                            + " and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "' ", ClsFunction.DataType.DataTable)
            ' Rows read from test_moror_dastachek are written into dasta_chek, a different table.
            ' A failing insert skips only its own row.
            If dtabt.Rows.Count > 0 Then
                For A1WU As Integer = 0 To dtabt.Rows.Count - 1
                    Dim cmd14 As New SqlCommand()
                    cmd14.Connection = ClsFunction.setcon()
                    cmd14.CommandText = "insert into dasta_chek(salmali,code_g,code_k,code_m,code_t,code_h,name_h,code_dasta,name_dasta,sh_sh,sh_pa,tadad,code_a,code_sh,code_b,code_da,code_dy,code_t2)values(" _
                        + "@salmali,@code_g,@code_k,@code_m,@code_t,@code_h,@name_h,@code_dasta,@name_dasta,@sh_sh,@sh_pa,@tadad,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2)"

                    cmd14.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    cmd14.Parameters.AddWithValue("@code_g", Val(dtabt.Rows(A1WU).Item(1).ToString))
                    cmd14.Parameters.AddWithValue("@code_k", Val(dtabt.Rows(A1WU).Item(2).ToString))
                    cmd14.Parameters.AddWithValue("@code_m", Val(dtabt.Rows(A1WU).Item(3).ToString))
                    cmd14.Parameters.AddWithValue("@code_t", Val(dtabt.Rows(A1WU).Item(4).ToString))
                    cmd14.Parameters.AddWithValue("@code_h", Trim(dtabt.Rows(A1WU).Item(5).ToString))
                    cmd14.Parameters.AddWithValue("@name_h", Trim(dtabt.Rows(A1WU).Item(6).ToString))
                    cmd14.Parameters.AddWithValue("@code_dasta", Val(dtabt.Rows(A1WU).Item(7).ToString))
                    cmd14.Parameters.AddWithValue("@name_dasta", Trim(dtabt.Rows(A1WU).Item(8).ToString))
                    ' A NULL or blank sh_sh or sh_pa is passed as NULL. CDec throws on a
                    ' non-numeric one, outside the Try.
                    cmd14.Parameters.AddWithValue("@sh_sh", NumOrNull(dtabt.Rows(A1WU).Item(9), True))
                    cmd14.Parameters.AddWithValue("@sh_pa", NumOrNull(dtabt.Rows(A1WU).Item(10), True))
                    ' tadad goes through Val, so a NULL count is stored as 0.
                    cmd14.Parameters.AddWithValue("@tadad", Val(dtabt.Rows(A1WU).Item(11).ToString))
                    cmd14.Parameters.AddWithValue("@code_a", code_a)
                    cmd14.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd14.Parameters.AddWithValue("@code_b", code_b)
                    cmd14.Parameters.AddWithValue("@code_da", code_da)
                    cmd14.Parameters.AddWithValue("@code_dy", code_dy)
                    ' code_t2 is read by name, and Val turns a NULL into 0, unlike sh_sh and sh_pa
                    ' above.
                    cmd14.Parameters.AddWithValue("@code_t2", Val(dtabt.Rows(A1WU).Item("code_t2").ToString))
                    Try

                        cmd14.ExecuteNonQuery()

                    Catch ex As Exception

                    End Try
                Next
            End If

            ' This copy must come after the dasta_chek one. It takes source moror_dasta_chek rows
            ' whose code_d is among the target's code_dasta values and whose code_hb is among the
            ' target's code_h values. The two IN tests are separate, so a row passes when each
            ' value occurs in some dasta_chek row, not necessarily the same one. If the target has
            ' no dasta_chek rows, nothing is copied.
            dtabt = objDbfunctions.FunQry("SELECT * from moror_dasta_chek   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'" _
                           + " and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'" _
           + " and code_d in (SELECT code_dasta  from dasta_chek   where   salmali='" & Val(TextBoxX1.Text) & "'" _
                           + " and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "')" _
           + "  and code_hb in (SELECT code_h  from dasta_chek   where   salmali='" & Val(TextBoxX1.Text) & "'" _
                           + " and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "') ", ClsFunction.DataType.DataTable)
            If dtabt.Rows.Count > 0 Then

                For A1WU As Integer = 0 To dtabt.Rows.Count - 1
                    Dim cmd14 As New SqlCommand()
                    cmd14.Connection = ClsFunction.setcon()
                    cmd14.CommandText = "insert into moror_dasta_chek(salmali,code_hb,name_hb,code_gb,code_kb,code_mb,code_tb,code_d,name_d,mablag,date_ch,vazeat,code_dar,name_dar,code_g_dar,code_k_dar,code_m_dar,code_t_dar,sh_chek,r,code_a,code_sh,code_b,code_da,code_dy" _
                                   & ",code_t2b,code_t2_dar,code_goroh_d,code_zirgoroh_d)values(@salmali,@code_hb,@name_hb,@code_gb,@code_kb,@code_mb,@code_tb,@code_d,@name_d,@mablag,@date_ch,@vazeat,@code_dar,@name_dar,@code_g_dar,@code_k_dar,@code_m_dar,@code_t_dar,@sh_chek,@r,@code_a,@code_sh,@code_b,@code_da,@code_dy" _
                                   & ",@code_t2b,@code_t2_dar,@code_goroh_d,@code_zirgoroh_d)"

                    ' Items 1 to 19 are read by position from SELECT *, and the four later code
                    ' columns by name. mablag and sh_chek are passed as raw cells, keeping their
                    ' NULLs.
                    cmd14.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    cmd14.Parameters.AddWithValue("@code_hb", Trim(dtabt.Rows(A1WU).Item(1).ToString))
                    cmd14.Parameters.AddWithValue("@name_hb", Trim(dtabt.Rows(A1WU).Item(2).ToString))
                    cmd14.Parameters.AddWithValue("@code_gb", Val(dtabt.Rows(A1WU).Item(3).ToString))
                    cmd14.Parameters.AddWithValue("@code_kb", Val(dtabt.Rows(A1WU).Item(4).ToString))
                    cmd14.Parameters.AddWithValue("@code_mb", Val(dtabt.Rows(A1WU).Item(5).ToString))
                    cmd14.Parameters.AddWithValue("@code_tb", Val(dtabt.Rows(A1WU).Item(6).ToString))
                    cmd14.Parameters.AddWithValue("@code_d", Val(dtabt.Rows(A1WU).Item(7).ToString))
                    cmd14.Parameters.AddWithValue("@name_d", Trim(dtabt.Rows(A1WU).Item(8).ToString))
                    cmd14.Parameters.AddWithValue("@mablag", dtabt.Rows(A1WU).Item(9))
                    cmd14.Parameters.AddWithValue("@date_ch", Trim(dtabt.Rows(A1WU).Item(10).ToString))
                    cmd14.Parameters.AddWithValue("@vazeat", Val(dtabt.Rows(A1WU).Item(11).ToString))
                    cmd14.Parameters.AddWithValue("@code_dar", Trim(dtabt.Rows(A1WU).Item(12).ToString))
                    cmd14.Parameters.AddWithValue("@name_dar", Trim(dtabt.Rows(A1WU).Item(13).ToString))
                    cmd14.Parameters.AddWithValue("@code_g_dar", Val(dtabt.Rows(A1WU).Item(14).ToString))
                    cmd14.Parameters.AddWithValue("@code_k_dar", Val(dtabt.Rows(A1WU).Item(15).ToString))
                    cmd14.Parameters.AddWithValue("@code_m_dar", Val(dtabt.Rows(A1WU).Item(16).ToString))
                    cmd14.Parameters.AddWithValue("@code_t_dar", Val(dtabt.Rows(A1WU).Item(17).ToString))
                    cmd14.Parameters.AddWithValue("@sh_chek", dtabt.Rows(A1WU).Item(18))
                    cmd14.Parameters.AddWithValue("@r", Val(dtabt.Rows(A1WU).Item(19).ToString))
                    cmd14.Parameters.AddWithValue("@code_a", code_a)
                    cmd14.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd14.Parameters.AddWithValue("@code_b", code_b)
                    cmd14.Parameters.AddWithValue("@code_da", code_da)
                    cmd14.Parameters.AddWithValue("@code_dy", code_dy)
                    cmd14.Parameters.AddWithValue("@code_t2b", Val(dtabt.Rows(A1WU).Item("code_t2b").ToString))
                    cmd14.Parameters.AddWithValue("@code_t2_dar", Val(dtabt.Rows(A1WU).Item("code_t2_dar").ToString))
                    cmd14.Parameters.AddWithValue("@code_goroh_d", Val(dtabt.Rows(A1WU).Item("code_goroh_d").ToString))
                    cmd14.Parameters.AddWithValue("@code_zirgoroh_d", Val(dtabt.Rows(A1WU).Item("code_zirgoroh_d").ToString))
                    ' A failing row is skipped silently, and the loop continues with the next one.
                    Try

                        cmd14.ExecuteNonQuery()

                    Catch ex As Exception

                    End Try
                Next
            End If

            ' Copies groh_vabaste rows whose code_m is not yet present in the target under the
            ' set_data codes, with code_m alone as the key. A NULL code_m in the target makes NOT
            ' IN match nothing. Errors are swallowed silently and end only this copy.
            Try
                    dtabt = objDbfunctions.FunQry("SELECT * from groh_vabaste   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'" _
                    + " and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'" _
                    + " and code_m not in ( select code_m from groh_vabaste where salmali =" & Val(TextBoxX1.Text) & " and code_a='" + set_data.code_a + "'" _
                    + "  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "' )", ClsFunction.DataType.DataTable)
                    If dtabt.Rows.Count > 0 Then
                        For A1WU As Integer = 0 To dtabt.Rows.Count - 1
                            Dim cmd70 As New SqlCommand()
                            cmd70.Connection = ClsFunction.setcon()
                            cmd70.CommandText = "insert into groh_vabaste(salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy)values(" _
                                 + "@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                            cmd70.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                            ' Items 1 to 4 are read by position as code_m, name_m, sharh and gofl.
                            cmd70.Parameters.AddWithValue("@code_m", Val(dtabt.Rows(A1WU).Item(1).ToString))
                            cmd70.Parameters.AddWithValue("@name_m", Trim(dtabt.Rows(A1WU).Item(2).ToString))
                            cmd70.Parameters.AddWithValue("@sharh", Trim(dtabt.Rows(A1WU).Item(3).ToString))
                            cmd70.Parameters.AddWithValue("@gofl", Val(dtabt.Rows(A1WU).Item(4)))
                            cmd70.Parameters.AddWithValue("@code_a", set_data.code_a)
                            cmd70.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                            cmd70.Parameters.AddWithValue("@code_b", set_data.code_b)
                            cmd70.Parameters.AddWithValue("@code_da", set_data.code_da)
                            cmd70.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                            cmd70.ExecuteNonQuery()
                        Next
                    End If
                Catch ex As Exception

                End Try
                Try
                ' Same NoeMali and TextBoxX3 test as for ertabat_zirgroh_vabaste. Rows with
                ' code_groh 8 are copied only when NoeMali is 1 and the text starts with a number
                ' above 1399.
                If set_narmafzar.NoeMali = 1 And Val(Mid(TextBoxX3.Text, 1, 4)) > 1399 Then
                    ' The key is code_groh and code_m, each padded to ten characters and joined by
                    ' '/'. For example, group 2 with code_m 15 gives '2' plus nine spaces, '/',
                    ' then '15' plus eight spaces.
                    dtabt = objDbfunctions.FunQry("SELECT *  from zirgroh_vabaste   where     salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'" _
                                                        + " and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'" _
                                                        + " and (CAST(code_groh as char(10))+'/' + CAST(code_m as char(10))) not in ( select (CAST(code_groh as char(10))+'/' + CAST(code_m as char(10))) from zirgroh_vabaste" _
                                                        + " where salmali =" & Val(TextBoxX1.Text) & " and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "' )", ClsFunction.DataType.DataTable)
                Else
                    dtabt = objDbfunctions.FunQry("SELECT *  from zirgroh_vabaste   where    code_groh<>8 and  salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'" _
                                                        + " and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'" _
                                                        + " and (CAST(code_groh as char(10))+'/' + CAST(code_m as char(10))) not in ( select (CAST(code_groh as char(10))+'/' + CAST(code_m as char(10))) from zirgroh_vabaste" _
                                                        + " where salmali =" & Val(TextBoxX1.Text) & " and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "' )", ClsFunction.DataType.DataTable)
                End If
                If dtabt.Rows.Count > 0 Then
                    For A1WU As Integer = 0 To dtabt.Rows.Count - 1
                        Dim cmd71 As New SqlCommand()
                        cmd71.Connection = ClsFunction.setcon()
                        cmd71.CommandText = "insert into zirgroh_vabaste (salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh" _
                             & " ,  code_boje, code_m1, code_m2, code_m3, sath           , PrintOragM, adamchapgovahi, sarfnazar, Darsadkhak)values(" _
                                + "@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_groh,   @code_boje, @code_m1, @code_m2, @code_m3, @sath           , @PrintOragM, @adamchapgovahi, @sarfnazar, @Darsadkhak)"
                        cmd71.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                        cmd71.Parameters.AddWithValue("@code_m", Val(dtabt.Rows(A1WU).Item(1).ToString))
                        cmd71.Parameters.AddWithValue("@name_m", Trim(dtabt.Rows(A1WU).Item(2).ToString))
                        cmd71.Parameters.AddWithValue("@sharh", Trim(dtabt.Rows(A1WU).Item(3).ToString))
                        cmd71.Parameters.AddWithValue("@gofl", Val(dtabt.Rows(A1WU).Item(4)))
                        cmd71.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmd71.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmd71.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmd71.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmd71.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        ' code_groh and code_boje are passed as trimmed strings, and the remaining
                        ' numbers through Val.
                        cmd71.Parameters.AddWithValue("@code_groh", Trim(dtabt.Rows(A1WU).Item("code_groh").ToString))
                        cmd71.Parameters.AddWithValue("@code_boje", Trim(dtabt.Rows(A1WU).Item("code_boje").ToString))
                        cmd71.Parameters.AddWithValue("@code_m1", Val(dtabt.Rows(A1WU).Item("code_m1").ToString))
                        cmd71.Parameters.AddWithValue("@code_m2", Val(dtabt.Rows(A1WU).Item("code_m2").ToString))
                        cmd71.Parameters.AddWithValue("@code_m3", Val(dtabt.Rows(A1WU).Item("code_m3").ToString))
                        cmd71.Parameters.AddWithValue("@sath", Val(dtabt.Rows(A1WU).Item("sath").ToString))
                        cmd71.Parameters.AddWithValue("@PrintOragM", Val(dtabt.Rows(A1WU).Item("PrintOragM").ToString))
                        cmd71.Parameters.AddWithValue("@adamchapgovahi", Val(dtabt.Rows(A1WU).Item("adamchapgovahi").ToString))
                        cmd71.Parameters.AddWithValue("@sarfnazar", Val(dtabt.Rows(A1WU).Item("sarfnazar").ToString))
                        cmd71.Parameters.AddWithValue("@Darsadkhak", Val(dtabt.Rows(A1WU).Item("Darsadkhak").ToString))
                        cmd71.ExecuteNonQuery()
                    Next
                End If

            Catch ex As Exception

            End Try
            ' The boje copy has no NOT IN filter, so each run attempts to insert every source row
            ' again. Its outer Try also holds the budje_pishnahadi_daramad copy. An error in the
            ' select or in a conversion silently skips everything left in both.
            Try
                dtabt = objDbfunctions.FunQry("SELECT * from boje  where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' " _
                    + " and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "' ", ClsFunction.DataType.DataTable)
                If dtabt.Rows.Count > 0 Then
                    For A1WU As Integer = 0 To dtabt.Rows.Count - 1
                        Dim cmd52 As New SqlCommand()
                        cmd52.Connection = ClsFunction.setcon()
                        cmd52.CommandText = "insert into boje(salmali,code_g,code_k,code_m,code_t,mab_m,mab_af,mab_ka,code_h,fahal,code_a,code_sh,code_b,code_da,code_dy,sabt_b,sabt_m,code_t2)values(" _
                                + "@salmali,@code_g,@code_k,@code_m,@code_t,@mab_m,@mab_af,@mab_ka,@code_h,@fahal,@code_a,@code_sh,@code_b,@code_da,@code_dy,@sabt_b,@sabt_m,@code_t2)"

                        cmd52.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                        ' Positions: Item(1) is code_h, Items 2 to 5 are code_g to code_t and
                        ' Item(13) is fahal. code_t2 is read by name.
                        cmd52.Parameters.AddWithValue("@code_g", Val(dtabt.Rows(A1WU).Item(2).ToString))
                        cmd52.Parameters.AddWithValue("@code_k", Val(dtabt.Rows(A1WU).Item(3).ToString))
                        cmd52.Parameters.AddWithValue("@code_m", Val(dtabt.Rows(A1WU).Item(4).ToString))
                        cmd52.Parameters.AddWithValue("@code_t", Val(dtabt.Rows(A1WU).Item(5).ToString))
                        ' The three amounts and both sabt flags start at 0 in the new salmali
                        ' instead of being copied from the source.
                        cmd52.Parameters.AddWithValue("@mab_m", 0)
                        cmd52.Parameters.AddWithValue("@mab_af", 0)
                        cmd52.Parameters.AddWithValue("@mab_ka", 0)
                        cmd52.Parameters.AddWithValue("@code_h", Trim(dtabt.Rows(A1WU).Item(1).ToString))
                        cmd52.Parameters.AddWithValue("@fahal", dtabt.Rows(A1WU).Item(13))
                        ' The filter used set_data's codes, but this insert takes the form's code
                        ' fields.
                        cmd52.Parameters.AddWithValue("@code_a", code_a)
                        cmd52.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd52.Parameters.AddWithValue("@code_b", code_b)
                        cmd52.Parameters.AddWithValue("@code_da", code_da)
                        cmd52.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd52.Parameters.AddWithValue("@sabt_b", 0)
                        cmd52.Parameters.AddWithValue("@sabt_m", 0)
                        cmd52.Parameters.AddWithValue("@code_t2", Val(dtabt.Rows(A1WU).Item("code_t2").ToString))
                        ' A failing budget row shows its message, and the loop goes on with the
                        ' next row.
                        Try
                            cmd52.ExecuteNonQuery()
                        Catch ex As Exception
                            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        End Try
                    Next
                End If


                ' This block sits inside the budget Try, after the budget loop. A budget line that
                ' fails to insert is reported and skipped, and the proposed revenue figures are
                ' still copied.
                Try
                    ' Reads every proposed revenue row of the source salmali under the set_data
                    ' codes. There is no check against rows already in the target.
                    dtabt = objDbfunctions.FunQry("SELECT *  from budje_pishnahadi_daramad where    salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'" _
                    + " and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "' ", ClsFunction.DataType.DataTable)
                    If dtabt.Rows.Count > 0 Then

                        For A1WU As Integer = 0 To dtabt.Rows.Count - 1

                            Dim cmd79 As New SqlCommand()
                            cmd79.Connection = ClsFunction.setcon()
                            cmd79.CommandText = "insert into budje_pishnahadi_daramad" _
                            & "(salmali,code_g,code_k,code_m,code_t,code_t2,code_a,code_sh,code_b,code_da,code_dy, sahm_jari,sahm_jari_m,sahm_jarie_motamem_p,sahm_jarie_motamem,DateSabt)" _
                            & "values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@code_a,@code_sh,@code_b,@code_da,@code_dy, @sahm_jari,@sahm_jari_m,@sahm_jarie_motamem_p,@sahm_jarie_motamem,@DateSabt)"
                            cmd79.CommandType = CommandType.Text
                            cmd79.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                            cmd79.Parameters.AddWithValue("@code_g", Val(dtabt.Rows(A1WU).Item(1).ToString))
                            cmd79.Parameters.AddWithValue("@code_k", Val(dtabt.Rows(A1WU).Item(2).ToString))
                            cmd79.Parameters.AddWithValue("@code_m", Val(dtabt.Rows(A1WU).Item(3).ToString))
                            cmd79.Parameters.AddWithValue("@code_t", Val(dtabt.Rows(A1WU).Item(4).ToString))
                            cmd79.Parameters.AddWithValue("@code_t2", Val(dtabt.Rows(A1WU).Item(5).ToString))
                            cmd79.Parameters.AddWithValue("@code_a", set_data.code_a)
                            cmd79.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                            cmd79.Parameters.AddWithValue("@code_b", set_data.code_b)
                            cmd79.Parameters.AddWithValue("@code_da", set_data.code_da)
                            cmd79.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                            ' All four sahm columns receive the source's sahm_jari_m. A source
                            ' value of 250, for example, puts 250 in sahm_jari, sahm_jari_m and
                            ' both motamem columns, and a blank or NULL value gives 0 in all four.
                            cmd79.Parameters.AddWithValue("@sahm_jari", Val(Trim(dtabt.Rows(A1WU).Item("sahm_jari_m").ToString)))
                            cmd79.Parameters.AddWithValue("@sahm_jari_m", Val(Trim(dtabt.Rows(A1WU).Item("sahm_jari_m").ToString)))
                            cmd79.Parameters.AddWithValue("@sahm_jarie_motamem_p", Val(Trim(dtabt.Rows(A1WU).Item("sahm_jari_m").ToString)))
                            cmd79.Parameters.AddWithValue("@sahm_jarie_motamem", Val(Trim(dtabt.Rows(A1WU).Item("sahm_jari_m").ToString)))
                            ' DateSabt is set_data.date_roze, not a date taken from the source
                            ' row.
                            cmd79.Parameters.AddWithValue("@DateSabt", (set_data.date_roze))
                            ' Errors on a single row are ignored, and the loop continues.
                            Try

                                cmd79.ExecuteNonQuery()

                            Catch ex As Exception

                            End Try
                        Next

                    End If
                Catch ex As Exception

                End Try

            Catch ex As Exception

            End Try

        End If


    End Sub

    ''' <summary>
    ''' Converts a cell for a parameter that must keep NULLs. A blank or NULL cell yields
    ''' DBNull.Value. Anything else yields a Decimal when asDecimal is True and a Double otherwise.
    ''' Text that does not parse as a number throws InvalidCastException to the caller. Both
    ''' conversions follow the current culture's number format.
    ''' </summary>
    Private Function NumOrNull(ByVal v As Object, ByVal asDecimal As Boolean) As Object
        ' DBNull's ToString is an empty string, so a NULL cell and a cell of spaces both reach the
        ' blank test the same way. A Nothing argument would throw here, but DataRow cells hold
        ' DBNull rather than Nothing.
        Dim s As String = Trim(v.ToString)
        If s = "" Then Return DBNull.Value
        ' For example, " 120 " trims to "120" and becomes the Decimal 120. A decimal separator is
        ' read according to the current culture.
        If asDecimal Then Return CDec(s)
        ' With asDecimal False, the same "120" becomes the Double 120.
        Return CDbl(s)
    End Function

End Class
