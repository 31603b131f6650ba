' Prints a non-final expense voucher for the voucher in TextBox1 from the rows of DataGridView1.
' It first makes sure the pish_farz table holds default account rows for r 11 and 12 (and r 9 when
' NoeMali is 3) in the current fiscal year and organisational scope. It then scans the grid twice.
' The first scan finds the debit line whose account matches one of those defaults. The second
' finds the ticked credit line, with its party details from moshakashat_chek_k. Both amounts are
' written out in words through Adad and Three, using TextBoxX2 as scratch, and everything is
' passed to a SanadGathi report shown modally in Form_gozaresh.
Option Compare Text
Imports Fensaro
Partial Public Class Form_sanad_ha1Del
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Click handler that builds and shows the report. It needs a saved voucher (CheckBox2 ticked),
    ''' and it needs both a matching debit row and a credit row. Otherwise it stops with a message
    ''' box.
    ''' </summary>
    Private Sub سندهزینهغیرقطعیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' An unticked CheckBox2 is taken to mean the voucher has not been saved, so nothing is
        ' queried or inserted and only an error naming the number in TextBox1 is shown.
        If CheckBox2.Checked = False Then
            Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim kol As String
        Dim dt_darvagh, c As System.Data.DataTable
        c = New DataTable
        Dim comm1 As System.Data.SqlClient.SqlCommand
        Dim i, i2 As Integer

        ' Inserts the r 11 default only when no row exists for this salmali and the five set_data
        ' scope codes. Repeated clicks therefore add no duplicates. The lookup values are
        ' concatenated straight into the SQL text.
        c = objDbfunctions.FunQry("select r from  pish_farz   where  r='11' and   salmali='" & set_data.id_salmali & "'  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
        If c.Rows.Count < 1 Then
            comm1 = New SqlClient.SqlCommand
            comm1.Connection = ClsFunction.setcon()
            comm1.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            comm1.Parameters.AddWithValue("@salmali", set_data.id_salmali)
            comm1.Parameters.AddWithValue("@r", 11)
            ' The account codes written depend on NoeMali: mode 3 stores code_g 1, code_k 14,
            ' code_m 0; any other mode stores code_g 1, code_k 31, code_m 3.
            If set_narmafzar.NoeMali = 3 Then
                comm1.Parameters.AddWithValue("@code_h", "114")
                comm1.Parameters.AddWithValue("@name_h", "علی الحساب")
                comm1.Parameters.AddWithValue("@code_g", 1)
                comm1.Parameters.AddWithValue("@code_k", 14)
                comm1.Parameters.AddWithValue("@code_m", 0)
            Else
                comm1.Parameters.AddWithValue("@code_h", "131003")
                comm1.Parameters.AddWithValue("@name_h", "علی الحساب")
                comm1.Parameters.AddWithValue("@code_g", 1)
                comm1.Parameters.AddWithValue("@code_k", 31)
                comm1.Parameters.AddWithValue("@code_m", 3)
            End If

            comm1.Parameters.AddWithValue("@code_t", 0)
            comm1.Parameters.AddWithValue("@code_a", set_data.code_a)
            comm1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            comm1.Parameters.AddWithValue("@code_b", set_data.code_b)
            comm1.Parameters.AddWithValue("@code_da", set_data.code_da)
            comm1.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            ' A failed insert is ignored. The click continues, and the matching scan below then
            ' simply has one default row fewer to compare against.
            Try
                comm1.ExecuteNonQuery()
            Catch ex As Exception

            End Try
        End If
        ' Outside mode 3 the r 12 default is stored with code_g 0 and code_k 0. In the scan below
        ' it then matches only grid rows whose cells 7 and 8 give Val 0, such as empty cells.
        c = objDbfunctions.FunQry("select r from  pish_farz   where  r='12' and   salmali='" & set_data.id_salmali & "'  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
        If c.Rows.Count < 1 Then
            comm1 = New SqlClient.SqlCommand
            comm1.Connection = ClsFunction.setcon()
            comm1.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            comm1.Parameters.AddWithValue("@salmali", set_data.id_salmali)
            comm1.Parameters.AddWithValue("@r", 12)
            If set_narmafzar.NoeMali = 3 Then
                comm1.Parameters.AddWithValue("@code_h", "115")
                comm1.Parameters.AddWithValue("@name_h", "پیش پرداخت")
                comm1.Parameters.AddWithValue("@code_g", 1)
                comm1.Parameters.AddWithValue("@code_k", 15)
            Else
                comm1.Parameters.AddWithValue("@code_h", "")
                comm1.Parameters.AddWithValue("@name_h", "پیش پرداخت")
                comm1.Parameters.AddWithValue("@code_g", 0)
                comm1.Parameters.AddWithValue("@code_k", 0)
            End If
            comm1.Parameters.AddWithValue("@code_m", 0)
            comm1.Parameters.AddWithValue("@code_t", 0)
            comm1.Parameters.AddWithValue("@code_a", set_data.code_a)
            comm1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            comm1.Parameters.AddWithValue("@code_b", set_data.code_b)
            comm1.Parameters.AddWithValue("@code_da", set_data.code_da)
            comm1.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            Try
                comm1.ExecuteNonQuery()
            Catch ex As Exception

            End Try
        End If
        c = objDbfunctions.FunQry("select r from  pish_farz   where  r='9' and   salmali='" & set_data.id_salmali & "'  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
        ' Because of the And with NoeMali = 3, the r 9 default is only ever created in mode 3.
        If c.Rows.Count < 1 And set_narmafzar.NoeMali = 3 Then
            comm1 = New SqlClient.SqlCommand
            comm1.Connection = ClsFunction.setcon()
            comm1.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            comm1.Parameters.AddWithValue("@salmali", set_data.id_salmali)
            comm1.Parameters.AddWithValue("@r", 9)
            comm1.Parameters.AddWithValue("@code_h", "111")
            comm1.Parameters.AddWithValue("@name_h", "تنخواه گردانها")
            comm1.Parameters.AddWithValue("@code_g", 1)
            comm1.Parameters.AddWithValue("@code_k", 11)
            comm1.Parameters.AddWithValue("@code_m", 0)
            comm1.Parameters.AddWithValue("@code_t", 0)
            comm1.Parameters.AddWithValue("@code_a", set_data.code_a)
            comm1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            comm1.Parameters.AddWithValue("@code_b", set_data.code_b)
            comm1.Parameters.AddWithValue("@code_da", set_data.code_da)
            comm1.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            Try
                comm1.ExecuteNonQuery()
            Catch ex As Exception

            End Try
        End If
        dt_darvagh = New DataTable
        Dim dt_pish_farz As System.Data.DataTable
        dt_pish_farz = New DataTable
        Dim k As DataTable
        Dim darvagh As String
        k = New DataTable
        ' i becomes 1 if any row has cell 18 ticked. Both scans then consider only ticked rows;
        ' with no row ticked (i = 0), every row is eligible.
        i = 0
        For i2 = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i2).Cells(18).Value = True Then
                i = 1
                Exit For
            End If
        Next
        Dim namel As String
        Dim codel As String
        Dim shl As String
        Dim name_Shl As String
        Dim talb, tall As Decimal
        Dim nameb As String
        Dim nametn As String
        Dim adres As String
        kol = ""
        namel = ""
        shl = ""
        codel = ""
        name_Shl = ""
        nameb = ""
        talb = 0
        tall = 0
        darvagh = ""
        nametn = ""
        adres = ""
        ' First scan: walks the grid top-down and stops at the first row with a positive amount in
        ' cell 4 whose account codes match a pish_farz default. That row supplies kol, talb, nameb
        ' and namel.
        For i2 = 0 To DataGridView1.Rows.Count - 1
            ' A blank cell 4 is skipped by AndAlso before CDec runs. A row with a zero or negative
            ' amount is also not a candidate.
            If Convert.ToString(DataGridView1.Rows(i2).Cells(4).Value).Trim <> "" AndAlso CDec(DataGridView1.Rows(i2).Cells(4).Value.ToString) > 0 And ((i = 1 And DataGridView1.Rows(i2).Cells(18).Value = True) Or i = 0) Then
                ' The defaults are re-read for every candidate row, filtered by r 9 in mode 3 and
                ' by r 10 otherwise, together with r 11 and 12 in the same scope.
                If set_narmafzar.NoeMali = 3 Then
                    ' The rows are ordered by r, so index 0 is r 9 (or 10), index 1 is r 11 and
                    ' index 2 is r 12, and each is labelled by its own r. If one r is absent, the
                    ' later rows move up a position. An index past the end throws, and the Try
                    ' swallows it.
                    dt_pish_farz = objDbfunctions.FunQry("select code_g,code_k,code_m,code_t,code_t2,r from  pish_farz where (r='9' or r='11' or r='12')  and  salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  order by r  ", ClsFunction.DataType.DataTable)
                Else
                    dt_pish_farz = objDbfunctions.FunQry("select code_g,code_k,code_m,code_t,code_t2,r from  pish_farz where (r='10' or r='11' or r='12')   and  salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by r  ", ClsFunction.DataType.DataTable)
                End If
                Try
                    ' Match rule: code_g and code_k must equal cells 7 and 8, and a default
                    ' code_m, code_t or code_t2 of 0 acts as a wildcard. Otherwise each must equal
                    ' cell 9, 10 or 15. Example: default 1/14/0/0/0 matches a row with 1, 14, 5,
                    ' 2, 0, because only the first two codes are checked.
                    If Val(dt_pish_farz.Rows(0).Item(0).ToString) = Val(DataGridView1.Rows(i2).Cells(7).Value.ToString) And Val(dt_pish_farz.Rows(0).Item(1).ToString) = Val(DataGridView1.Rows(i2).Cells(8).Value.ToString) And (Val(dt_pish_farz.Rows(0).Item(2).ToString) = 0 Or Val(dt_pish_farz.Rows(0).Item(2).ToString) = Val(DataGridView1.Rows(i2).Cells(9).Value.ToString)) And (Val(dt_pish_farz.Rows(0).Item(3).ToString) = 0 Or Val(dt_pish_farz.Rows(0).Item(3).ToString) = Val(DataGridView1.Rows(i2).Cells(10).Value.ToString)) And (Val(dt_pish_farz.Rows(0).Item(4).ToString) = 0 Or Val(dt_pish_farz.Rows(0).Item(4).ToString) = Val(DataGridView1.Rows(i2).Cells(15).Value.ToString)) Then
                        ' kol comes from KolByR applied to the matched default's r column. The
                        ' same text later fills both NoeSanad and BaBat.
                        kol = Form_sanad_ha1a.KolByR(dt_pish_farz.Rows(0).Item(5).ToString)
                        nameb = DataGridView1.Rows(i2).Cells(3).Value.ToString.Trim
                        ' The cell text is converted implicitly to Decimal. A value that is not
                        ' numeric throws here and is swallowed by the Try, leaving the row
                        ' unmatched.
                        talb = DataGridView1.Rows(i2).Cells(4).Value.ToString
                        ' namel is the name_m of the row's own full five-level code in code_hasab,
                        ' not of the default. If no such account exists, namel keeps its previous
                        ' value.
                        k = objDbfunctions.FunQry("select name_m from code_hasab where code_g='" & Val(DataGridView1.Rows(i2).Cells(7).Value.ToString) & "' and  code_k='" & Val(DataGridView1.Rows(i2).Cells(8).Value.ToString) & "' and     code_m='" & Val(DataGridView1.Rows(i2).Cells(9).Value.ToString) & "' and  code_t='" & Val(DataGridView1.Rows(i2).Cells(10).Value.ToString) & "' and   code_t2='" & Val(DataGridView1.Rows(i2).Cells(15).Value.ToString) & "' and      salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                        If k.Rows.Count > 0 Then
                            namel = k.Rows(0).Item(0).ToString.Trim
                        End If

                        ' Exit For leaves the grid loop, so the first matching row wins and the
                        ' remaining default comparisons are skipped.
                        Exit For
                    End If
                Catch ex As Exception

                End Try

                Try
                    ' Same test against the second default row; it is reached only when the first
                    ' one did not match or threw.
                    If Val(dt_pish_farz.Rows(1).Item(0).ToString) = Val(DataGridView1.Rows(i2).Cells(7).Value.ToString) And Val(dt_pish_farz.Rows(1).Item(1).ToString) = Val(DataGridView1.Rows(i2).Cells(8).Value.ToString) And (Val(dt_pish_farz.Rows(1).Item(2).ToString) = 0 Or Val(dt_pish_farz.Rows(1).Item(2).ToString) = Val(DataGridView1.Rows(i2).Cells(9).Value.ToString)) And (Val(dt_pish_farz.Rows(1).Item(3).ToString) = 0 Or Val(dt_pish_farz.Rows(1).Item(3).ToString) = Val(DataGridView1.Rows(i2).Cells(10).Value.ToString)) And (Val(dt_pish_farz.Rows(1).Item(4).ToString) = 0 Or Val(dt_pish_farz.Rows(1).Item(4).ToString) = Val(DataGridView1.Rows(i2).Cells(15).Value.ToString)) Then
                        kol = Form_sanad_ha1a.KolByR(dt_pish_farz.Rows(1).Item(5).ToString)
                        nameb = DataGridView1.Rows(i2).Cells(3).Value.ToString.Trim
                        talb = DataGridView1.Rows(i2).Cells(4).Value.ToString
                        k = objDbfunctions.FunQry("select name_m from code_hasab where code_g='" & Val(DataGridView1.Rows(i2).Cells(7).Value.ToString) & "' and  code_k='" & Val(DataGridView1.Rows(i2).Cells(8).Value.ToString) & "' and     code_m='" & Val(DataGridView1.Rows(i2).Cells(9).Value.ToString) & "' and  code_t='" & Val(DataGridView1.Rows(i2).Cells(10).Value.ToString) & "' and   code_t2='" & Val(DataGridView1.Rows(i2).Cells(15).Value.ToString) & "' and      salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                        If k.Rows.Count > 0 Then
                            namel = k.Rows(0).Item(0).ToString.Trim
                        End If

                        Exit For
                    End If
                Catch ex As Exception

                End Try

                Try
                    ' Same test against the third default row; a row matching none of the three is
                    ' passed over and the grid scan continues.
                    If Val(dt_pish_farz.Rows(2).Item(0).ToString) = Val(DataGridView1.Rows(i2).Cells(7).Value.ToString) And Val(dt_pish_farz.Rows(2).Item(1).ToString) = Val(DataGridView1.Rows(i2).Cells(8).Value.ToString) And (Val(dt_pish_farz.Rows(2).Item(2).ToString) = 0 Or Val(dt_pish_farz.Rows(2).Item(2).ToString) = Val(DataGridView1.Rows(i2).Cells(9).Value.ToString)) And (Val(dt_pish_farz.Rows(2).Item(3).ToString) = 0 Or Val(dt_pish_farz.Rows(2).Item(3).ToString) = Val(DataGridView1.Rows(i2).Cells(10).Value.ToString)) And (Val(dt_pish_farz.Rows(2).Item(4).ToString) = 0 Or Val(dt_pish_farz.Rows(2).Item(4).ToString) = Val(DataGridView1.Rows(i2).Cells(15).Value.ToString)) Then
                        kol = Form_sanad_ha1a.KolByR(dt_pish_farz.Rows(2).Item(5).ToString)
                        nameb = DataGridView1.Rows(i2).Cells(3).Value.ToString.Trim
                        talb = DataGridView1.Rows(i2).Cells(4).Value.ToString
                        k = objDbfunctions.FunQry("select name_m from code_hasab where code_g='" & Val(DataGridView1.Rows(i2).Cells(7).Value.ToString) & "' and  code_k='" & Val(DataGridView1.Rows(i2).Cells(8).Value.ToString) & "' and     code_m='" & Val(DataGridView1.Rows(i2).Cells(9).Value.ToString) & "' and  code_t='" & Val(DataGridView1.Rows(i2).Cells(10).Value.ToString) & "' and   code_t2='" & Val(DataGridView1.Rows(i2).Cells(15).Value.ToString) & "' and      salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                        If k.Rows.Count > 0 Then
                            namel = k.Rows(0).Item(0).ToString.Trim
                        End If

                        Exit For
                    End If
                Catch ex As Exception

                End Try
            End If
        Next
        ' Second scan: the first row with a positive cell 5 amount and cell 12 ticked, under the
        ' same cell 18 selection rule, supplies the credit side and stops the loop.
        For i2 = 0 To DataGridView1.Rows.Count - 1
            If Convert.ToString(DataGridView1.Rows(i2).Cells(5).Value).Trim <> "" AndAlso CDec(DataGridView1.Rows(i2).Cells(5).Value.ToString) > 0 And DataGridView1.Rows(i2).Cells(12).Value = True And ((i = 1 And DataGridView1.Rows(i2).Cells(18).Value = True) Or i = 0) Then
                ' sh_shek is not declared in this method. It keeps the cell 6 text after the click
                ' and later fills the ShChek parameter.
                sh_shek = DataGridView1.Rows(i2).Cells(6).Value.ToString.Trim
                ' nameb is overwritten here, so the printed description (sharh) is always the
                ' credit row's cell 3, never the debit row's.
                nameb = DataGridView1.Rows(i2).Cells(3).Value.ToString.Trim
                tall = DataGridView1.Rows(i2).Cells(5).Value.ToString

                ' Party details are keyed by the row's cell 17 as r, plus the voucher number from
                ' TextBox1 as code_s. The vagh column is read by position, so its alias does not
                ' matter.
                dt_darvagh = objDbfunctions.FunQry("SELECT  vagh name_m,Telephone,Adres  from moshakashat_chek_k where salmali=" & set_data.id_salmali & " and r=" & Val(DataGridView1.Rows(i2).Cells(17).Value.ToString) & " and code_s=" & Val(TextBox1.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                ' With no matching record, darvagh and adres stay empty and the report prints
                ' blanks for them.
                If dt_darvagh.Rows.Count > 0 Then
                    darvagh = dt_darvagh.Rows(0).Item(0).ToString
                    ' The telephone is appended only when present. Example: address "X" and phone
                    ' "123" give "X - تلفن : 123"; a blank phone gives just "X".
                    If Trim(dt_darvagh.Rows(0).Item(1).ToString) = "" Then
                        adres = Trim(dt_darvagh.Rows(0).Item(2).ToString)
                    Else
                        adres = Trim(dt_darvagh.Rows(0).Item(2).ToString) & " - تلفن : " & Trim(dt_darvagh.Rows(0).Item(1).ToString)

                    End If

                End If


                ' shl is the account name of the credit row's five codes and is printed as
                ' NameBas.
                k = objDbfunctions.FunQry("select name_m from code_hasab where code_g='" & Val(DataGridView1.Rows(i2).Cells(7).Value.ToString) & "' and  code_k='" & Val(DataGridView1.Rows(i2).Cells(8).Value.ToString) & "' and     code_m='" & Val(DataGridView1.Rows(i2).Cells(9).Value.ToString) & "' and  code_t='" & Val(DataGridView1.Rows(i2).Cells(10).Value.ToString) & "' and   code_t2='" & Val(DataGridView1.Rows(i2).Cells(15).Value.ToString) & "' and      salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                If k.Rows.Count > 0 Then
                    shl = k.Rows(0).Item(0).ToString.Trim
                End If

                Exit For
            End If
        Next
        ' Both amounts must have been found. If either scan found no row, or no cheque row was
        ' ticked, this reports that no row is selected and prints nothing.
        If talb = 0 Or tall = 0 Then
            Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim txt_saline As String
        Dim txt_shr_saline As String
        Dim crystalrep As SanadGathi
        crystalrep = New SanadGathi
        ' chap_samat is raised only while seting configures the report, so any code reading it
        ' sees True only during that setup.
        chap_samat = True
        seting(crystalrep)
        chap_samat = False
        ' Only mode 3 prints the four-line header from name_a, name_sh, name_b and name_da; other
        ' modes pass an empty string.
        If set_narmafzar.NoeMali = 3 Then
            crystalrep.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
        Else
            crystalrep.SetParameterValue("moshakhasat", "")
        End If

        crystalrep.SetParameterValue("name_sh", set_data.name_shercat)
        crystalrep.SetParameterValue("NoeSanad", kol)
        ' N0 formats with the current culture's group separator and no decimals. With the usual
        ' separator, 1250000 prints as 1,250,000.
        crystalrep.SetParameterValue("MabBad", talb.ToString("N0"))
        crystalrep.SetParameterValue("NameBad", namel)
        ' TextBoxX2 serves as a scratch buffer for the amount-to-words conversion. After this
        ' method it is left holding the credit amount.
        TextBoxX2.Text = talb
        txt_saline = ""
        txt_shr_saline = ""
        ' Longer amounts are split into a leading part padded with "000" and a trailing three
        ' digits. For 1250: Adad("1000") & " و " & Three("250") & " ریال". If Three gives nothing
        ' for the last three digits, only the Adad part is used.
        If Len(Trim(TextBoxX2.Text)) > 3 Then
            If Trim(Three(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3))) = "" Then
                txt_saline = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " ریال"

            Else
                txt_saline = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " و " & Three(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3)) & " ریال"

            End If
        Else
            ' Amounts of up to three characters go straight to Three. Val turns a blank text into
            ' 0 first.
            txt_saline = Three(Trim(Val(TextBoxX2.Text))) & " ریال"
        End If
        crystalrep.SetParameterValue("MabHBad", txt_saline)


        crystalrep.SetParameterValue("NameBas", shl)
        crystalrep.SetParameterValue("ShChek", sh_shek)

        crystalrep.SetParameterValue("codes", TextBox1.Text)
        crystalrep.SetParameterValue("dates", TextBox2.Text)
        ' The same conversion is repeated for the credit amount, and the result fills MabHBas.
        TextBoxX2.Text = tall
        txt_saline = ""
        txt_shr_saline = ""
        If Len(Trim(TextBoxX2.Text)) > 3 Then
            If Trim(Three(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3))) = "" Then
                txt_saline = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " ریال"

            Else
                txt_saline = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " و " & Three(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3)) & " ریال"

            End If
        Else
            txt_saline = Three(Trim(Val(TextBoxX2.Text))) & " ریال"
        End If
        crystalrep.SetParameterValue("MabHBas", txt_saline)

        crystalrep.SetParameterValue("MabBas", tall.ToString("N0"))
        ' BaBat and NoeSanad both receive kol, so the debit row's matched default labels both
        ' halves of the voucher.
        crystalrep.SetParameterValue("BaBat", kol)
        crystalrep.SetParameterValue("DarVagh", darvagh.Trim)
        crystalrep.SetParameterValue("Address", adres)
        crystalrep.SetParameterValue("sharh", nameb)

        ' The report is handed to the shared Form_gozaresh viewer and shown as a modal dialog, so
        ' the click returns only after it is closed.
        Form_gozaresh.CrystalReportViewer1.ReportSource = crystalrep
        Form_gozaresh.ShowDialog()

    End Sub

End Class
