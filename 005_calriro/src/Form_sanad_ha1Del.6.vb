' Saves vouchers across the Sanad1Del header table and the Sanad2Del row table. insert either
' creates a new header together with its first blank row or, when a header with the typed number
' already exists, hands off to insert1, which appends another row. Every query is scoped by the
' fiscal year id_salmali and the five codes code_a, code_sh, code_b, code_da and code_dy, so rows
' of different scopes never mix. Both paths end by writing an audit row through InsertKarbarLog.
' They read the number from TextBox1, the date from TextBox2, the description from TextBox3 and
' the last line of DataGridView1, so these must be filled before the call.
Option Compare Text
Imports Fensaro
Partial Public Class Form_sanad_ha1Del
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The checks run in a fixed order: the demo limit, then the closed-accounts check, then
    ''' whether the typed number already has a header. Only that last check decides between creating
    ''' a new voucher and appending a row to an existing one.
    ''' </summary>
    Private Function insert() As Boolean
        tager_shomare = 0

        Dim dt As DataTable
        ' In demo mode, the number of code_s values in Sanad1Del caps creation. When the count is
        ' exactly 20, a message is shown and the method stops, while 19 existing headers still
        ' allow one more.
        If demo = True Then
            dt = objDbfunctions.FunQry("select  count(code_s)  from  Sanad1Del ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                If Val(dt.Rows(0)(0).ToString) = 20 Then
                    Pmsgbox.ShowMessage(1, "لطفا با شرکت نمونه پرداز تماس بگیرید", "خطا ", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                        MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Function
                End If
            End If
        End If
        ' Any sanad row with noe='1' in the current scope blocks all further entry, and the
        ' message shown reports that temporary accounts are closed.
        dt = objDbfunctions.FunQry("select  * from  sanad where " & _
                                   " noe='1' " & _
                                   " AND salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "' " & _
                                   " and code_sh='" & code_sh & "' and code_b='" & code_b & "'" & _
                                   " and code_da='" & code_da & "' and code_dy='" & code_dy & "'", _
                                   ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, " حسابهای موقت بسته شده است", "خطا ", _
                MessageBoxButtons.OK, MessageBoxIcon.Error, _
                MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Function
        End If
        Dim code888 As Integer = 0
        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = setcon()
        ' Looks for an existing header with the typed number in this scope. If none is found, the
        ' voucher is created below; otherwise insert1 appends a row to it.
        da.SelectCommand.CommandText = "SELECT code_s FROM  Sanad1Del  where code_s=@code_s and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "' " & _
                                          " and code_sh='" & code_sh & "' and code_b='" & code_b & "'" & _
                                          " and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
        da.SelectCommand.Parameters.AddWithValue("@code_s", TextBox1.Text)
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "sanad50")

        If ds.Tables("sanad50").Rows.Count < 1 Then

            Dim comand3 As New SqlClient.SqlCommand
            comand3.Connection = setcon()
            ' The first row, with r = 1 and zero amounts, is written before the header. A failure
            ' here therefore stores nothing, while a header failure further down returns after
            ' this row is already saved.
            comand3.CommandText = "insert into " & _
                          "Sanad2Del" & _
                           "(salmali,code_s,r,mab_bad,mab_bas,shomare,code_a,code_sh,code_b,code_da,code_dy,sh_fish,sharh_articl) " & _
                           "values(@salmali,@code_s,@r,@mab_bad,@mab_bas,@shomare,@code_a,@code_sh,@code_b,@code_da,@code_dy,@sh_fish,@sharh_articl)"

            comand3.Parameters.AddWithValue("@salmali", id_salmali.ToString)
            ' A blank number takes its code from max_cod(). A typed number goes through Val, so
            ' "12a" is stored as 12.
            If Trim(TextBox1.Text) = "" Then
                comand3.Parameters.AddWithValue("@code_s", max_cod())
            Else
                comand3.Parameters.AddWithValue("@code_s", Val(TextBox1.Text))
            End If
            comand3.Parameters.AddWithValue("@r", 1)
            comand3.Parameters.AddWithValue("@mab_bad", 0)
            comand3.Parameters.AddWithValue("@mab_bas", 0)
            comand3.Parameters.AddWithValue("@shomare", 0)
            comand3.Parameters.AddWithValue("@code_a", code_a)
            comand3.Parameters.AddWithValue("@code_sh", code_sh)
            comand3.Parameters.AddWithValue("@code_b", code_b)
            comand3.Parameters.AddWithValue("@code_da", code_da)
            comand3.Parameters.AddWithValue("@code_dy", code_dy)

            comand3.Parameters.AddWithValue("@sh_fish", 0)
            ' Only CopySharhKoli copies the voucher description into the first row; both other
            ' settings leave it empty.
            If CopySharhKoli Then
                comand3.Parameters.AddWithValue("@sharh_articl", Trim(TextBox3.Text))

            ElseIf CopyNameHesab Then
                comand3.Parameters.AddWithValue("@sharh_articl", "")

            Else
                comand3.Parameters.AddWithValue("@sharh_articl", "")
            End If
            Try

                comand3.ExecuteNonQuery()

            Catch ex As Exception
                ' On failure the database message is shown, and neither the header nor the log
                ' entry is written.
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", _
                    MessageBoxButtons.OK, MessageBoxIcon.Error, _
                    MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function


            End Try

            Dim comand As New SqlClient.SqlCommand
            comand.Connection = setcon()
            comand.CommandText = "insert into Sanad1Del" & _
                           "(noe,salmali,code_s,Atf,date_s,sharh,taraz,sabt_m,sabt_g,code_a,code_sh,code_b,code_da,code_dy)" & _
                           "values(@noe,@salmali,@code_s,@Atf,@date_s,@sharh,@taraz,@sabt_m,@sabt_g,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            ' noe stores the position of the selected item, so the order of the ComboBox1 items
            ' defines the stored type codes.
            comand.Parameters.AddWithValue("@noe", ComboBox1.SelectedIndex)
            comand.Parameters.AddWithValue("@salmali", id_salmali.ToString)
            ' With a blank number, Atf equals the new code_s. With a typed number, Atf comes from
            ' a fresh max_cod() call, and that value is also shown in TextboxX_fensaro1.
            If Trim(TextBox1.Text) = "" Then
                comand.Parameters.AddWithValue("@code_s", max_cod)
                id = max_cod()
                comand.Parameters.AddWithValue("@Atf", id)
            Else
                comand.Parameters.AddWithValue("@code_s", Val(TextBox1.Text))
                code888 = max_cod()
                comand.Parameters.AddWithValue("@Atf", code888)
            End If
            comand.Parameters.AddWithValue("@date_s", TextBox2.Text)
            comand.Parameters.AddWithValue("@sharh", TextBox3.Text)
            comand.Parameters.AddWithValue("@taraz", 0)
            comand.Parameters.AddWithValue("@sabt_m", 0)
            comand.Parameters.AddWithValue("@sabt_g", 0)

            comand.Parameters.AddWithValue("@code_a", code_a)
            comand.Parameters.AddWithValue("@code_sh", code_sh)
            comand.Parameters.AddWithValue("@code_b", code_b)
            comand.Parameters.AddWithValue("@code_da", code_da)
            comand.Parameters.AddWithValue("@code_dy", code_dy)
            Try

                comand.ExecuteNonQuery()

            Catch ex As Exception
                ' A header failure shows the message and returns, which skips the Ersal updates
                ' and the log entry.
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", _
                    MessageBoxButtons.OK, MessageBoxIcon.Error, _
                    MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function


            End Try

            ' For a blank number the box is filled with max_cod() - 1, and the Ersal updates below
            ' then match on that text. For a typed number the Atf value is shown instead, and
            ' db_show reloads the grid.
            If Trim(TextBox1.Text) = "" Then
                TextBox1.Clear()
                TextBox1.Text = max_cod() - 1

            Else
                TextboxX_fensaro1.Text = code888
                db_show()
            End If

            ' Ersal is reset to '0' on both the rows and the header of this voucher. Single quotes
            ' in the number are doubled so the text stays one SQL literal.
            objDbfunctions.FunQry(" update Sanad2Del set  Ersal='0' where code_s='" & TextBox1.Text.Replace("'", "''") & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "' " & _
                                  " and code_sh='" & code_sh & "' and code_b='" & code_b & "'" & _
                                  " and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update Sanad1Del set  Ersal='0' where code_s='" & TextBox1.Text.Replace("'", "''") & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "' " & _
                                  " and code_sh='" & code_sh & "' and code_b='" & code_b & "'" & _
                                  " and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

            ' Logged as a creation only after both inserts succeed, because every earlier failure
            ' exits before this point.
            InsertKarbarLog("ایجاد", "")

        Else

            ' An existing header means the user is adding another row to that voucher.
            insert1()


        End If
    End Function

    ''' <summary>
    ''' Appends one row to the voucher in TextBox1, numbered with the next r. It can copy account
    ''' codes and amounts from the row referenced by the grid's last line, then logs the edit and
    ''' reloads the grid.
    ''' </summary>
    Private Sub insert1()
        tager_shomare = 0
        Dim code_g1 As Double, code_k1 As Double, code_m1 As Double, code_t1 As Double, code_t2_1 As Double
        Dim code_goroh1 As Double, code_zirgoroh1 As Double, mab_bad1 As Double, mab_bas1 As Double
        Dim code_h1 As String
        Dim code_mh1 As String
        Dim code_h_m1 As String

        Dim dt As New DataTable
        ' TakrarArtiklSanad='1' in samat for this scope turns on copying from the previous row.
        ' Without that flag, every copied value stays at zero or empty.
        dt = objDbfunctions.FunQry(" select TakrarArtiklSanad from samat where TakrarArtiklSanad='1' and code_a='" & code_a & "' " & _
                    " and code_sh='" & code_sh & "' and code_b='" & code_b & "'" & _
                    " and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        code_h1 = ""
        code_h_m1 = ""
        code_mh1 = 0
        Dim NameMoein As String = ""

        If dt.Rows.Count > 0 Then
            Dim dt1 As New DataTable
            ' The source row is the Sanad2Del row whose r equals cell 17 of the last grid line.
            ' The grid therefore needs at least one line with that cell set.
            dt1 = objDbfunctions.FunQry("select * from Sanad2Del where code_s =" & Val(TextBox1.Text) & " and salmali=" & Val(id_salmali.ToString) & " and code_a='" & code_a & "' " & _
                                " and code_sh='" & code_sh & "' and code_b='" & code_b & "'" & _
                                " and code_da='" & code_da & "' and code_dy='" & code_dy & "' and r='" & Val(DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(17).Value.ToString) & "'", ClsFunction.DataType.DataTable)

            If dt1.Rows.Count > 0 Then


                code_g1 = Val(dt1.Rows(0).Item("code_g").ToString)
                code_k1 = Val(dt1.Rows(0).Item("code_k").ToString)
                code_m1 = Val(dt1.Rows(0).Item("code_m").ToString)
                code_t1 = Val(dt1.Rows(0).Item("code_t").ToString)
                code_t2_1 = Val(dt1.Rows(0).Item("code_t2").ToString)
                code_goroh1 = Val(dt1.Rows(0).Item("code_goroh").ToString)
                code_zirgoroh1 = Val(dt1.Rows(0).Item("code_zirgoroh").ToString)
                mab_bad1 = Val(dt1.Rows(0).Item("mab_bad").ToString)
                mab_bas1 = Val(dt1.Rows(0).Item("mab_bas").ToString)
                code_h1 = Trim(dt1.Rows(0).Item("code_h").ToString)

                code_mh1 = Trim(dt1.Rows(0).Item("code_mh").ToString)
                code_h_m1 = Trim(dt1.Rows(0).Item("code_h_m").ToString)
                ' The account name is taken from NameHesab, not from the copied row.
                NameMoein = NameHesab
                Dim dt_hk As New DataTable
                If code_zirgoroh1 > 0 Then
                    dt_hk = objDbfunctions.FunQry(" select name_m from zirgroh_vabaste where salmali=" & Trim(id_salmali.ToString) & " and  code_groh='" & code_goroh1.ToString & "' and code_m='" & code_zirgoroh1.ToString & "'  ", ClsFunction.DataType.DataTable)
                Else
                    dt_hk = objDbfunctions.FunQry(" select code_h,code_g,code_k,code_m,code_t,code_t2,name_m from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Trim(id_salmali.ToString) & " and code_g='" & code_g1 & "'  and code_k='" & code_k1 & "'  and code_m='" & code_m1 & "'  and code_t='" & code_t1 & "'  and code_t2='" & code_t2_1 & "' and code_a='" & code_a & "' " & _
                                          " and code_sh='" & code_sh & "' and code_b='" & code_b & "'" & _
                                          " and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                End If
                If dt_hk.Rows.Count > 0 And CopyNameHesab Then

                End If

                Dim dt_hk1 As New DataTable
                ' Checks that the copied account can still be used. For a subgroup, the
                ' zirgroh_vabaste row must not have gofl='1'. Otherwise, hasab_kol must still hold
                ' the exact code_g to code_t2 combination under ShartCodeHesab.
                If code_zirgoroh1 > 0 Then
                    dt_hk1 = objDbfunctions.FunQry(" select name_m from zirgroh_vabaste where gofl<>'1' and salmali=" & Trim(id_salmali.ToString) & " and  code_groh='" & code_goroh1.ToString & "' and code_m='" & code_zirgoroh1.ToString & "'  ", ClsFunction.DataType.DataTable)
                Else
                    dt_hk1 = objDbfunctions.FunQry(" select code_h,code_g,code_k,code_m,code_t,code_t2,name_m from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Trim(id_salmali.ToString) & " and code_g='" & code_g1 & "'  and code_k='" & code_k1 & "'  and code_m='" & code_m1 & "'  and code_t='" & code_t1 & "'  and code_t2='" & code_t2_1 & "' and code_a='" & code_a & "' " & _
                                    " and code_sh='" & code_sh & "' and code_b='" & code_b & "'" & _
                                    " and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                End If

                ' If the account is gone or locked, all codes and the name are cleared. mab_bad1
                ' and mab_bas1 keep the copied amounts, so the new row still carries them.
                If dt_hk1.Rows.Count < 1 Then
                    code_g1 = 0
                    code_k1 = 0
                    code_m1 = 0
                    code_t1 = 0
                    code_t2_1 = 0
                    code_goroh1 = 0
                    code_zirgoroh1 = 0
                    code_h1 = ""
                    code_mh1 = 0
                    code_h_m1 = ""
                    NameMoein = ""
                End If
            End If
        End If

        ' r1 is one past the highest r for this voucher, so rows 1, 2 and 5 give 6. When the
        ' maximum comes back empty, Val returns 0 and the first row gets r = 1.
        Dim r1 As Integer = Val(objDbfunctions.FunQry(" SELECT max(r) FROM  Sanad2Del  where code_s='" & TextBox1.Text.Replace("'", "''") & "' and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "' " & _
                                                      " and code_sh='" & code_sh & "' and code_b='" & code_b & "'" & _
                                                      " and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int32).ToString) + 1


        Dim comand3 As New SqlClient.SqlCommand
        comand3.Connection = setcon()
        comand3.CommandText = "insert into " & _
                      "Sanad2Del" & _
                       "(salmali,code_s,r,mab_bad,mab_bas,sharh_articl,shomare,noe_atf,code_a,code_sh,code_b,code_da,code_dy,sh_fish," & _
                          "code_g, code_k, code_m, code_t,code_t2, code_goroh, code_zirgoroh, code_h, code_mh, code_h_m, name_h_m" & _
                          ")values(@salmali,@code_s,@r,@mab_bad,@mab_bas,@sharh_articl,@shomare,@noe_atf,@code_a,@code_sh,@code_b,@code_da,@code_dy,@sh_fish," & _
                          "@code_g, @code_k, @code_m, @code_t,@code_t2, @code_goroh, @code_zirgoroh, @code_h," & _
                          " @code_mh, @code_h_m, @name_h_m" & _
                          ")"
        comand3.Parameters.AddWithValue("@salmali", id_salmali.ToString)
        ' code_s is passed as the raw TextBox1 text here, whereas insert passes Val of it.
        comand3.Parameters.AddWithValue("@code_s", TextBox1.Text)
        comand3.Parameters.AddWithValue("@r", r1)
        comand3.Parameters.AddWithValue("@mab_bad", mab_bad1)
        comand3.Parameters.AddWithValue("@mab_bas", mab_bas1)
        ' The row description is chosen in this order: the voucher description, then the account
        ' name (empty unless an account was copied), then cell 3 of the previous grid line when
        ' CopySharhAsRadifGabl is set, and otherwise empty.
        If CopySharhKoli Then
            comand3.Parameters.AddWithValue("@sharh_articl", Trim(TextBox3.Text))
        ElseIf CopyNameHesab Then
            comand3.Parameters.AddWithValue("@sharh_articl", NameMoein)
        Else
            If DataGridView1.Rows.Count > 0 Then
                If CopySharhAsRadifGabl Then
                    comand3.Parameters.AddWithValue("@sharh_articl", Trim(DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(3).Value.ToString))
                Else
                    comand3.Parameters.AddWithValue("@sharh_articl", "")
                End If
            Else
                comand3.Parameters.AddWithValue("@sharh_articl", "")
            End If
        End If
        comand3.Parameters.AddWithValue("@shomare", 0)
        comand3.Parameters.AddWithValue("@noe_atf", "")
        comand3.Parameters.AddWithValue("@code_a", code_a)
        comand3.Parameters.AddWithValue("@code_sh", code_sh)
        comand3.Parameters.AddWithValue("@code_b", code_b)
        comand3.Parameters.AddWithValue("@code_da", code_da)
        comand3.Parameters.AddWithValue("@code_dy", code_dy)

        comand3.Parameters.AddWithValue("@sh_fish", 0)

        comand3.Parameters.AddWithValue("@code_g", code_g1)
        comand3.Parameters.AddWithValue("@code_k", code_k1)
        comand3.Parameters.AddWithValue("@code_m", code_m1)
        comand3.Parameters.AddWithValue("@code_t", code_t1)
        comand3.Parameters.AddWithValue("@code_t2", code_t2_1)
        comand3.Parameters.AddWithValue("@code_goroh", code_goroh1)
        comand3.Parameters.AddWithValue("@code_zirgoroh", code_zirgoroh1)
        comand3.Parameters.AddWithValue("@code_h", code_h1)
        comand3.Parameters.AddWithValue("@code_mh", code_mh1)
        comand3.Parameters.AddWithValue("@code_h_m", code_h_m1)
        comand3.Parameters.AddWithValue("@name_h_m", NameMoein)

        Try
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            comand3.ExecuteNonQuery()

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", _
                MessageBoxButtons.OK, MessageBoxIcon.Error, _
                MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub


        End Try

        ' Reached only after the insert succeeds, since the failure path exits without logging or
        ' reloading.
        InsertKarbarLog("ویرایش", "ایجاد سطر")

        db_show()
    End Sub

    ''' <summary>
    ''' Writes one audit row to g_karbaran for the current voucher. It records the user code and
    ''' name, the number and date from TextBox1 and TextBox2, the action texts passed in, date_roze,
    ''' and the time read from the main form's toolbar box.
    ''' </summary>
    Private Sub InsertKarbarLog(ByVal amal As String, ByVal sharhAmal As String)
        Dim comand As New SqlClient.SqlCommand
        comand.Connection = setcon()
        comand.CommandText = "insert into g_karbaran (code_k,name_k,noe_m,sh_m_as,date_m_as,amal,date_amal_as,time_amal_as,sharh_amal,salmali, code_a, code_sh, code_b, code_da, code_dy)" & _
                             "values(@code_k,@name_k,'سند',@sh_m_as,@date_m_as,@amal,@date_amal_as,@time_amal_as,@sharh_amal,@salmali,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
        comand.Parameters.AddWithValue("@code_k", Val(code))
        comand.Parameters.AddWithValue("@name_k", Trim(name_karbar))
        ' The voucher number is logged through Val, so a blank box is logged as 0.
        comand.Parameters.AddWithValue("@sh_m_as", Val(TextBox1.Text))
        comand.Parameters.AddWithValue("@date_m_as", Trim(TextBox2.Text))
        comand.Parameters.AddWithValue("@amal", amal)
        comand.Parameters.AddWithValue("@date_amal_as", CStr(date_roze))
        comand.Parameters.AddWithValue("@time_amal_as", Trim(Form_Main_mali_a1.ToolStripTextBox2.Text))
        comand.Parameters.AddWithValue("@sharh_amal", sharhAmal)
        comand.Parameters.AddWithValue("@salmali", id_salmali.ToString)
        comand.Parameters.AddWithValue("@code_a", code_a)
        comand.Parameters.AddWithValue("@code_sh", code_sh)
        comand.Parameters.AddWithValue("@code_b", code_b)
        comand.Parameters.AddWithValue("@code_da", code_da)
        comand.Parameters.AddWithValue("@code_dy", code_dy)
        ' Every exception is caught and discarded. A failed log write is never reported and does
        ' not stop the save it records.
        Try
            If comand.Connection.State = ConnectionState.Closed Then
                comand.Connection.Open()
            End If
            comand.ExecuteNonQuery()

        Catch ex As Exception


        End Try
    End Sub
End Class
