' Drives a header-and-lines entry screen in which the code typed in t1 selects a darkhast1 header,
' whose darkhast2 lines db_show puts in DataGridView1. Every query is filtered by the shared
' globals id_salmali, code_a, code_sh, code_b, code_da and code_dy. Editing t1 claims a FrmFlag
' row for the current user unless FrmFlagShow lists another user on the same code, then loads or
' clears the header fields. Leaving t1 or pressing Enter in t3 first checks test_shabake, then
' lets insert create the header if it is missing. insert1 adds a first line and focus moves into
' the grid, while nomayeshnamehesab fills column 3 of the current row with a composed account
' name. Option Compare Text makes the string comparisons here, such as the code_g checks,
' case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar

Partial Public Class Form_Kh_Darkhast1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to 1 whenever focus is moved into the grid, by t3_KeyDown and insert1.
    ''' </summary>
    Public k As Integer
    ''' <summary>
    ''' Row index of the grid cell selected on entering the grid: 0 from t3_KeyDown, the last row's
    ''' index from insert1.
    ''' </summary>
    Public m As Integer

    Friend WithEvents t5 As calriro.fensaroTexbox.TextboxX_fensaro

    ''' <summary>
    ''' Up goes back to t2. Enter or Down saves the header, adds a first line if there are none, and
    ''' then moves into the grid.
    ''' </summary>
    Private Sub t3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        If (e.KeyCode = Keys.Up) Then
            t2.Focus()
        End If
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) Then


            ' When test_shabake returns False, the message reports that this code is opened by the
            ' user in namekarbar, and focus returns to t1 without saving anything.
            If test_shabake() = False Then
                Pmsgbox.ShowMessage(1, " کد شماره " + t1.Text + " توسط کاربر " + namekarbar + " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.t1.Focus()
                Exit Sub
            End If
            Dim dt As New DataTable

            ' Any sanad row with noe 1 or 2 for this year and scope means the accounts are closed,
            ' so neither a header nor a line is written.
            dt = objDbfunctions.FunQry("select  * from  sanad where  (noe='1' or noe='2')  AND salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Sub

            End If

            ' insert only writes a darkhast1 row when none exists for t1's code. An existing
            ' header is left as it is.
            insert()
            ' An empty grid gets one starting line. insert1 does this only while t4 holds 0, and
            ' it moves the current cell to that new row.
            If DataGridView1.Rows.Count < 1 Then
                insert1()

            End If

            ' With no rows, which happens when insert1 skipped or failed silently, focus stays in
            ' t3 and e.Handled is not set.
            If DataGridView1.Rows.Count > 0 Then
                e.Handled = True
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(1)
                m = 0
                k = 1
                DataGridView1.Focus()
            End If
        End If
    End Sub

    Private Sub t1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyUp
        Me.ActiveControl = t1
        ' Puts the caret at the end of the text after each key, so typing keeps appending to the
        ' code.
        t1.SelectionStart = Len(t1.Text)
    End Sub

    Private Sub t1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.Leave
        ' Runs the same lock check as t3_KeyDown before the header is created on leaving the
        ' field.
        If test_shabake() = False Then
            Pmsgbox.ShowMessage(1, " کد شماره " + t1.Text + " توسط کاربر " + namekarbar + " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.t1.Focus()
            Exit Sub
        End If
        ' A blank code does not create a header on leave. insert would otherwise assign a new code
        ' from max_code.
        If Trim(t1.Text) <> "" Then
            insert()
        End If


    End Sub

    Private Sub t1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        Dim dt As New DataTable

        ' Clearing a lone "0" raises TextChanged again, so the body below also runs once for the
        ' empty code.
        If Trim(t1.Text) = "0" Then
            t1.Text = ""
        End If
        ' Finds a claim on this form and code by a user other than the current one (CodeKarbar <>
        ' code) within the same year and scope. Val turns non-numeric text into 0.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Name.Trim() & "'  and CodeKarbar <>" & code & " and code =" & Val(t1.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

        ' If another user holds the code, the fields are cleared rather than loaded, and no
        ' FrmFlag row is written for this user.
        If dt.Rows.Count > 0 Then
            t2.Text = date_roze
            TextBox22.Clear()
            t3.Clear()
            t4.Clear()
            t5.Clear()
            DataGridView1.DataSource = Nothing
            t5.Clear()

        Else


            ' Drops this user's earlier claims on this form before a new one is made, so at most
            ' the current code stays claimed.
            ClsFunction.FlagQuery("delete from FrmFlag where FrmName=@frm and CodeKarbar=@karbar and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", Me.Name.Trim, "")
            ' Codes of 0 or less, including blank text, leave the user with no claim.
            If Val(t1.Text) > 0 Then
                ' Single quotes in the code are doubled so the literal stays valid SQL.
                objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & code & "','" & Name.Trim() & "','" & t1.Text.Trim().Replace("'", "''") & "','" & id_salmali & "','" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "')", ClsFunction.DataType.DataTable)
            End If

            ' Loads the header for the typed code. The code_d literal is Val(t1.Text), so "007" is
            ' looked up as "7".
            dt = objDbfunctions.FunQry(" SELECT   *  " & _
                               "FROM        darkhast1  where code_d='" & Val(t1.Text) & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                ' Date, description and sanad number come from the stored header. db_show then
                ' refreshes the grid with its lines.
                t2.Text = Trim(dt.Rows(0).Item("date").ToString)
                t3.Text = Trim(dt.Rows(0).Item("sharh").ToString)
                t4.Text = Trim(dt.Rows(0).Item("sanad").ToString)
                db_show()
                TextBox22.Text = t1.Text
                ' A header that has been opened is marked falag='1'. insert writes new headers
                ' with falag '0' and then sets it to '1' in the same way.
                objDbfunctions.FunQry(" update darkhast1 set falag='1' where code_d='" & TextBox22.Text.Replace("'", "''") & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            Else
                ' An unknown code resets the date to date_roze and empties the other fields and
                ' the grid, ready for a new header.
                t2.Text = date_roze
                TextBox22.Clear()
                t3.Clear()
                t4.Clear()
                t5.Clear()
                DataGridView1.DataSource = Nothing
                t5.Clear()

            End If

        End If

        ' Runs set_sabt on every path, after either the load or the reset.
        set_sabt()
    End Sub
    ''' <summary>
    ''' Creates the darkhast1 header for t1's code only if none exists yet, taking the date from t2
    ''' and the description from t3.
    ''' </summary>
    Private Sub insert()
        Dim dt As New DataTable
        ' The lookup matches code_d as the raw text, unlike t1_TextChanged, which uses Val.
        dt = objDbfunctions.FunQry("SELECT * FROM  darkhast1  where code_d='" & t1.Text.Replace("'", "''") & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Dim com As New SqlCommand
            com.Connection = ClsFunction.setcon()
            com.CommandText = "insert into darkhast1(salmali,code_d,date,sharh,sanad,falag ,  code_a, code_sh, code_b, code_da, code_dy)values(@salmali,@code_d,@date,@sharh,@sanad,@falag ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
            com.Parameters.AddWithValue("@salmali", id_salmali)
            ' A blank t1 gets the code returned by max_code. Otherwise the typed text is stored as
            ' the code.
            If Trim(t1.Text) = "" Then
                com.Parameters.AddWithValue("@code_d", max_code())
            Else
                com.Parameters.AddWithValue("@code_d", t1.Text)
            End If

            com.Parameters.AddWithValue("@date", t2.Text)
            com.Parameters.AddWithValue("@sharh", t3.Text)
            ' A new header starts with sanad "0", which is the state insert1 requires before it
            ' adds lines.
            com.Parameters.AddWithValue("@sanad", "0")
            com.Parameters.AddWithValue("@falag", "0")
            com.Parameters.AddWithValue("@code_a", code_a)
            com.Parameters.AddWithValue("@code_sh", code_sh)
            com.Parameters.AddWithValue("@code_b", code_b)
            com.Parameters.AddWithValue("@code_da", code_da)
            com.Parameters.AddWithValue("@code_dy", code_dy)
            Try
                com.ExecuteNonQuery()

                ' For a blank code, t1 shows the value max_code returns after the insert, less
                ' one. Setting t1.Text raises TextChanged, which loads that header and claims it
                ' in FrmFlag.
                If Trim(t1.Text) = "" Then
                    t1.Text = max_code() - 1
                End If
                ' TextBox22 mirrors the code of the header just written, and the falag update uses
                ' it as the key.
                TextBox22.Text = t1.Text
                objDbfunctions.FunQry(" update darkhast1 set falag='1' where code_d='" & TextBox22.Text.Replace("'", "''") & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            Catch ex As Exception
                ' Insert failures are shown in a message box. The falag update is skipped in that
                ' case.
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
        End If


    End Sub
    ''' <summary>
    ''' Appends one darkhast2 line to the current header, with the Noe value fixed by the SQL
    ''' literal, and selects it in the grid. Every error is caught and ignored.
    ''' </summary>
    Private Sub insert1()
        Try

            ' Lines are added only while the header's sanad number in t4 is 0. Non-numeric text
            ' also counts as 0 under Val.
            If Val(t4.Text) = 0 Then
                Try
                    Dim com As New SqlCommand
                    com.Connection = ClsFunction.setcon()
                    com.CommandText = "insert into darkhast2(salmali,code_d,r,  code_a, code_sh, code_b, code_da, code_dy,Noe)values(@salmali,@code_d,@r,  @code_a, @code_sh, @code_b, @code_da, @code_dy,N'نقدی')"
                    com.Parameters.AddWithValue("@salmali", id_salmali)
                    com.Parameters.AddWithValue("@code_d", t1.Text)
                    ' The line number r is the grid's row count plus one. Called from t3_KeyDown
                    ' on an empty grid, that gives r = 1.
                    com.Parameters.AddWithValue("@r", DataGridView1.Rows.Count + 1)
                    com.Parameters.AddWithValue("@code_a", code_a)
                    com.Parameters.AddWithValue("@code_sh", code_sh)
                    com.Parameters.AddWithValue("@code_b", code_b)
                    com.Parameters.AddWithValue("@code_da", code_da)
                    com.Parameters.AddWithValue("@code_dy", code_dy)
                    com.ExecuteNonQuery()

                    db_show()

                    Me.ActiveControl = DataGridView1
                    ' After db_show reloads the grid, the new line is taken to be the last row.
                    ' Its first cell becomes current, and m records that row's index.
                    DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
                    m = DataGridView1.Rows.Count - 1
                    k = 1

                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Builds an account description for the grid's current row and writes it into that row's
    ''' column 3. A current row must exist, since its cell 7 supplies the line number.
    ''' </summary>
    Public Sub nomayeshnamehesab()
        Dim dt As New DataTable
        ' Reads the current row's line number r from column 7 and fetches the matching darkhast2
        ' row for this code, year and scope. Left joins supply names from the kol, moein, tafsili,
        ' tafsili2, group and subgroup tables, and any of these names may come back empty.
        dt = objDbfunctions.FunQry(" select a.Noe, a.code_gb, a.code_kb, " & _
                                   "     a.code_mb, a.code_tb, a.code_t2b," & _
                                   "(select        ltrim(rtrim(code_h ))+ ' _ ' +    ltrim(rtrim(name_m  )) FROM            code_hasab where a.salmali=salmali and a.code_da=code_da and a.code_dy=code_dy and a.code_gb=code_g and  a.code_kb=code_k and       a.code_mb=code_m and  a.code_tb=code_t and  a.code_t2b=code_t2   ) as name_b, " & _
                                   "  '' as name_hh,  " & _
                                   " Ltrim(Rtrim( a.code_h)) as code_h, a.code_mh,a.mab,a.code_g,a.code_k,a.code_m,a.code_t,a.code_goroh,a.code_zirgoroh,a.code_t2,a.r,ROW_NUMBER() " & _
                                   "   OVER(ORDER BY a.r ) AS Row, a.code_m1, a. code_m2, a.code_m3, kol_hasab.name_k, moein_hasab.name_m, tafsili_hasab.name_t, tafsili_hasab2.name_t2,  " & _
                                   "     groh_vabaste.name_m as  name_g, zirgroh_vabaste.name_m AS name_z " & _
                                   "  FROM            darkhast2 as a LEFT OUTER JOIN  " & _
                                   "                    zirgroh_vabaste ON a.code_m3 = zirgroh_vabaste.code_m3 AND a.code_m2 = zirgroh_vabaste.code_m2 AND a.code_m1 = zirgroh_vabaste.code_m1 AND  " & _
                                   "               a.code_zirgoroh = zirgroh_vabaste.code_m AND a.code_goroh = zirgroh_vabaste.code_groh AND a.code_dy = zirgroh_vabaste.code_dy AND  " & _
                                   "                     a.code_da = zirgroh_vabaste.code_da AND a.salmali = zirgroh_vabaste.salmali LEFT OUTER JOIN  " & _
                                   "                     groh_vabaste ON a.code_dy = groh_vabaste.code_dy AND a.code_da = groh_vabaste.code_da AND a.code_goroh = groh_vabaste.code_m AND  " & _
                                   "                      a.salmali = groh_vabaste.salmali LEFT OUTER JOIN  " & _
                                   "                      tafsili_hasab2 ON a.salmali = tafsili_hasab2.salmali AND a.code_g = tafsili_hasab2.code_g AND a.code_k = tafsili_hasab2.code_k AND  " & _
                                   "                        a.code_m = tafsili_hasab2.code_m AND a.code_t = tafsili_hasab2.code_t AND a.code_t2 = tafsili_hasab2.code_t2 AND a.code_da = tafsili_hasab2.code_da AND  " & _
                                   "                        a.code_dy = tafsili_hasab2.code_dy LEFT OUTER JOIN  " & _
                                   "                      tafsili_hasab ON a.code_dy = tafsili_hasab.code_dy AND a.code_da = tafsili_hasab.code_da AND a.code_t = tafsili_hasab.code_t AND  " & _
                                   "                       a.code_m = tafsili_hasab.code_m AND a.code_k = tafsili_hasab.code_k AND a.code_g = tafsili_hasab.code_g AND a.salmali = tafsili_hasab.salmali LEFT OUTER JOIN  " & _
                                   "                       moein_hasab ON a.code_dy = moein_hasab.code_dy AND a.code_da = moein_hasab.code_da AND a.salmali = moein_hasab.salmali AND  " & _
                                   "                        a.code_g = moein_hasab.code_g AND a.code_k = moein_hasab.code_k AND a.code_m = moein_hasab.code_m LEFT OUTER JOIN  " & _
                                   "                  kol_hasab ON a.salmali = kol_hasab.salmali AND a.code_g = kol_hasab.code_g AND a.code_k = kol_hasab.code_k AND a.code_dy = kol_hasab.code_dy AND     a.code_da = kol_hasab.code_da  where  a.r =" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & " and  a.code_d =" & Val(t1.Text) & " and a.salmali=" & Val(id_salmali) & " and a.code_a='" & code_a & "'  and a.code_sh='" & code_sh & "' and a.code_b='" & code_b & "' and a.code_da='" & code_da & "' and a.code_dy='" & code_dy & "'    ", ClsFunction.DataType.DataTable)

        ' When no line matches, column 3 keeps its current value.
        If dt.Rows.Count > 0 Then


            Dim i As Integer = 0

            ' Each matching row writes to the same cell, so the last row's name is the one left in
            ' the grid.
            For i = 0 To dt.Rows.Count - 1


                ' The name starts from name_k. Each non-empty level after it is appended with "/",
                ' so name_k "A", name_m "B", a blank name_t and name_t2 "C" give "A/B/C". If
                ' name_k is blank and name_m is "B", the result is "/B".
                Dim namehesab As String = ""
                namehesab = dt.Rows(i).Item("name_k").ToString.Trim
                If dt.Rows(i).Item("name_k").ToString.Trim <> "" Then
                    namehesab = dt.Rows(i).Item("name_k").ToString.Trim
                End If

                If dt.Rows(i).Item("name_m").ToString.Trim <> "" Then
                    namehesab &= "/" + dt.Rows(i).Item("name_m").ToString.Trim


                End If

                If dt.Rows(i).Item("name_t").ToString.Trim <> "" Then
                    namehesab &= "/" + dt.Rows(i).Item("name_t").ToString.Trim


                End If

                If dt.Rows(i).Item("name_t2").ToString.Trim <> "" Then
                    namehesab &= "/" + dt.Rows(i).Item("name_t2").ToString.Trim


                End If

                If dt.Rows(i).Item("name_g").ToString.Trim <> "" Then
                    namehesab &= "/" + dt.Rows(i).Item("name_g").ToString.Trim


                End If

                If dt.Rows(i).Item("name_z").ToString.Trim <> "" Then
                    namehesab &= "/" + dt.Rows(i).Item("name_z").ToString.Trim


                End If
                ' Four fixed code_g values, 10001 to 10004, replace the composed path entirely
                ' with a fixed description.
                If dt.Rows(i).Item("code_g").ToString.Trim = "10001" Then
                    namehesab = "كمك از محل درآمدهاي عمومي(بابت تعهدات قطعي شده سنواتي )"
                End If
                If dt.Rows(i).Item("code_g").ToString.Trim = "10002" Then
                    namehesab = "كمك از محل واگذاري دارايي هاي مالي(بابت تعهدات قطعي شده سنواتي )"
                End If

                If dt.Rows(i).Item("code_g").ToString.Trim = "10003" Then
                    namehesab = "كمك از محل منابع عمومي سازمان‌ها، موسسات و شركت‌هاي تابعه (بابت تعهدات قطعي شده سنواتي )"
                End If

                If dt.Rows(i).Item("code_g").ToString.Trim = "10004" Then
                    namehesab = "کمک از محل واگذاری دارایی های سرمایه ای (بابت تعهدات قطعی شده سنواتی سرمایه ای )"
                End If

                ' The name is written straight into the bound cell. It is not saved back to
                ' darkhast2 here.
                DataGridView1.CurrentRow.Cells(3).Value = namehesab

            Next

        End If
    End Sub
End Class
