' Manages request forms whose header rows live in darkhast1 and whose line rows live in darkhast2.
' Both tables are keyed by the form number in t1, id_salmali and five set_data codes.
' AddDarkhastParams supplies that key to the parameterized commands. db_show reloads the lines,
' renumbers them, builds readable account paths and the amount total, and sabt2 writes the current
' grid row back to the table. The toolbar handlers delete the open form or move t1 to the lowest
' form number in scope.
Option Compare Text
Imports calriro.modPublic
Imports calriro.set_data
Imports calriro.ClsFunction
Partial Public Class Form_Kh_Darkhast1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so the Handles clause on ToolStripButton4_Click can bind to it.
    ''' </summary>
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Adds the seven-part form key under the parameter names used in every darkhast1/darkhast2
    ''' WHERE clause here. Appending "" turns a Nothing value into an empty string rather than a
    ''' missing value. Callers must add no other parameters with these names.
    ''' </summary>
    Private Sub AddDarkhastParams(ByVal cmd As SqlClient.SqlCommand)
        cmd.Parameters.AddWithValue("@code_d", Me.t1.Text & "")
        cmd.Parameters.AddWithValue("@salmali", CStr(id_salmali) & "")
        cmd.Parameters.AddWithValue("@code_a", set_data.code_a & "")
        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh & "")
        cmd.Parameters.AddWithValue("@code_b", set_data.code_b & "")
        cmd.Parameters.AddWithValue("@code_da", set_data.code_da & "")
        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy & "")
    End Sub

    ''' <summary>
    ''' Rebuilds the line grid for the current form in three passes: it renumbers r to 1..n, reloads
    ''' the lines joined to account names, and refreshes the mab total in t5. It ends by calling
    ''' set_sabt.
    ''' </summary>
    Private Sub db_show()
        ' If the grid cannot commit a pending edit, the reload is abandoned so the bad edit is not
        ' thrown away by rebinding.
        Try

            Me.DataGridView1.EndEdit()
        Catch ex As Exception
            Exit Sub
        End Try
        Me.DataGridView1.DataSource = Nothing
        Dim currentSalesOrderAdapter As New SqlClient.SqlDataAdapter
        Dim ds1 As New DataSet()
        currentSalesOrderAdapter.SelectCommand = New SqlClient.SqlCommand()
        currentSalesOrderAdapter.SelectCommand.Connection = setcon()
        Try
            currentSalesOrderAdapter.SelectCommand.CommandText = "SELECT * FROM  darkhast2 where code_d=@code_d and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            AddDarkhastParams(currentSalesOrderAdapter.SelectCommand)
            currentSalesOrderAdapter.SelectCommand.CommandType = CommandType.Text
            currentSalesOrderAdapter.Fill(ds1, "factor_kh22")
            Me.DataGridView1.AutoGenerateColumns = False
            Dim dv As New DataView(ds1.Tables("factor_kh22"))
            ' Sorting the view by r makes grid row order follow the stored sequence, which the
            ' renumbering loop below relies on.
            dv.Sort = "r"
            Me.DataGridView1.DataSource = dv
            DataGridView1.Columns(0).DataPropertyName = "r"
            If Me.DataGridView1.Rows.Count > 0 Then
                ' Compacts r to 1..n in display order. For example, stored r values 2, 5, 9 become
                ' 1, 2, 3. Each UPDATE finds its row by the old r read from cell 0, which is bound
                ' to r on the line above. Any failure in this block is silently ignored, and the
                ' second query still runs.
                For i1 = 0 To Me.DataGridView1.Rows.Count - 1
                    Dim cmd1 As New SqlClient.SqlCommand()
                    cmd1.Connection = setcon()
                    cmd1.CommandText = " update darkhast2 set r=@r  where code_d=@code_d and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   and r=" & Val(Me.DataGridView1.Rows(i1).Cells(0).Value.ToString()) & " "
                    cmd1.CommandType = CommandType.Text
                    cmd1.Parameters.AddWithValue("@r", i1 + 1)
                    AddDarkhastParams(cmd1)
                    cmd1.ExecuteNonQuery()
                Next
            End If

        Catch ex As Exception
        End Try
        Dim dt As New DataTable
        ' This result replaces the first binding. Each line gets its account, group and subgroup
        ' names through LEFT JOINs, so a missing name comes back as DBNull. name_b is a scalar
        ' subquery on code_hasab, ROW_NUMBER ordered by r gives a display row number, and name_hh
        ' starts empty and is filled below.
        dt = objDbfunctions.FunQry(" select a.Noe, a.code_gb, a.code_kb, " & _
     "     a.code_mb, a.code_tb, a.code_t2b,(select        ltrim(rtrim(code_h ))+ ' _ ' +    ltrim(rtrim(name_m  )) FROM            code_hasab where a.salmali=salmali and a.code_da=code_da and a.code_dy=code_dy and a.code_gb=code_g and  a.code_kb=code_k and       a.code_mb=code_m and  a.code_tb=code_t and  a.code_t2b=code_t2   ) as name_b,   '' as name_hh,   Ltrim(Rtrim( a.code_h)) as code_h, a.code_mh,a.mab,a.code_g,a.code_k,a.code_m,a.code_t,a.code_goroh,a.code_zirgoroh,a.code_t2,a.r,ROW_NUMBER()    OVER(ORDER BY a.r ) AS Row, a.code_m1, a. code_m2, a.code_m3, kol_hasab.name_k, moein_hasab.name_m, tafsili_hasab.name_t, tafsili_hasab2.name_t2,      " & _
" groh_vabaste.name_m as  name_g, zirgroh_vabaste.name_m AS name_z   FROM            darkhast2 as a LEFT OUTER JOIN                      zirgroh_vabaste ON a.code_m3 = zirgroh_vabaste.code_m3 AND a.code_m2 = zirgroh_vabaste.code_m2 AND a.code_m1 = zirgroh_vabaste.code_m1 AND                 a.code_zirgoroh = zirgroh_vabaste.code_m AND a.code_goroh = zirgroh_vabaste.code_groh AND a.code_dy = zirgroh_vabaste.code_dy AND                       a.code_da = zirgroh_vabaste.code_da AND a.salmali = zirgroh_vabaste.salmali LEFT OUTER JOIN                       groh_vabaste ON a.code_dy = groh_vabaste.code_dy AND a.code_da = groh_vabaste.code_da AND a.code_goroh = groh_vabaste.code_m AND                        a.salmali = groh_vabaste.salmali LEFT OUTER JOIN                        tafsili_hasab2 ON a.salmali = tafsili_hasab2.salmali AND a.code_g = tafsili_hasab2.code_g AND a.code_k = tafsili_hasab2.code_k AND                          a.code_m = tafsili_hasab2.code_m AND a.code_t = tafsili_hasab2.code_t AND a.code_t2 = tafsili_hasab2.code_t2 AND a.code_da = tafsili_hasab2.code_da AND                          a.code_dy = tafsili_hasab2.code_dy LEFT OUTER JOIN                        tafsili_hasab ON a.code_dy = tafsili_hasab.code_dy AND a.code_da = tafsili_hasab.code_da AND a.code_t = tafsili_hasab.code_t AND                         a.code_m = tafsili_hasab.code_m AND a.code_k = tafsili_hasab.code_k AND a.code_g = tafsili_hasab.code_g AND a.salmali = tafsili_hasab.salmali LEFT OUTER JOIN                         moein_hasab ON a.code_dy = moein_hasab.code_dy AND a.code_da = moein_hasab.code_da AND a.salmali = moein_hasab.salmali AND                          a.code_g = moein_hasab.code_g AND a.code_k = moein_hasab.code_k AND a.code_m = moein_hasab.code_m LEFT OUTER JOIN                    kol_hasab ON a.salmali = kol_hasab.salmali AND a.code_g = kol_hasab.code_g AND a.code_k = kol_hasab.code_k AND a.code_dy = kol_hasab.code_dy AND     a.code_da = kol_hasab.code_da  where a.code_d =" & Val(Me.t1.Text) & " and a.salmali=" & Val(id_salmali) & " and a.code_a='" & set_data.code_a & "'  and a.code_sh='" & set_data.code_sh & "' and a.code_b='" & set_data.code_b & "' and a.code_da='" & set_data.code_da & "' and a.code_dy='" & set_data.code_dy & "'  order by a.r  ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Dim i As Integer = 0
            Dim s As String
            For i = 0 To dt.Rows.Count - 1
                s = ""
                ' Builds a slash-separated path from the non-empty names, in the order kol, moein,
                ' tafsili, tafsili2, group, subgroup. DBNull.ToString yields "", so a missing join
                ' simply skips that level.
                s = dt.Rows(i)("name_k").ToString.Trim
                If Not dt.Rows(i)("name_k").ToString.Trim = "" Then s = dt.Rows(i)("name_k").ToString.Trim
                If Not dt.Rows(i)("name_m").ToString.Trim = "" Then s = s & "/" & dt.Rows(i)("name_m").ToString.Trim
                If Not dt.Rows(i)("name_t").ToString.Trim = "" Then s = s & "/" & dt.Rows(i)("name_t").ToString.Trim
                If Not dt.Rows(i)("name_t2").ToString.Trim = "" Then s = s & "/" & dt.Rows(i)("name_t2").ToString.Trim
                If Not dt.Rows(i)("name_g").ToString.Trim = "" Then s = s & "/" & dt.Rows(i)("name_g").ToString.Trim
                If Not dt.Rows(i)("name_z").ToString.Trim = "" Then s = s & "/" & dt.Rows(i)("name_z").ToString.Trim
                ' When name_k is empty, the first appended name leaves a leading slash. For
                ' example, name_m "A" and name_t "B" give "/A/B", which becomes "A/B".
                If dt.Rows(i)("name_k").ToString.Trim = "" AndAlso s.StartsWith("/") Then s = s.Substring(1)
                ' Lines with code_g values 10001 to 10004 ignore the built path and show a fixed
                ' Persian description instead.
                If dt.Rows(i)("code_g").ToString.Trim = "10001" Then s = "كمك از محل درآمدهاي عمومي(بابت تعهدات قطعي شده سنواتي )"
                If dt.Rows(i)("code_g").ToString.Trim = "10002" Then s = "كمك از محل واگذاري دارايي هاي مالي(بابت تعهدات قطعي شده سنواتي )"
                If dt.Rows(i)("code_g").ToString.Trim = "10003" Then s = "كمك از محل منابع عمومي سازمان‌ها، موسسات و شركت‌هاي تابعه (بابت تعهدات قطعي شده سنواتي )"
                If dt.Rows(i)("code_g").ToString.Trim = "10004" Then s = "کمک از محل واگذاری دارایی های سرمایه ای (بابت تعهدات قطعی شده سنواتی سرمایه ای )"
                dt.Rows(i)("name_hh") = s
            Next
        End If
        Me.DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        ' Clearing the data source before rebinding makes the grid drop the earlier view.
        Me.DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.DataSource = dt
        Dim style As New DataGridViewCellStyle
        style.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = style
        ds1 = Nothing
        ' Clears the default selection of the first cell after binding, so no cell looks chosen.
        If Me.DataGridView1.RowCount > 0 Then
            Me.DataGridView1.Rows(0).Cells(0).Selected = False
        End If
        Dim dt4 As New DataTable
        ' An aggregate without GROUP BY returns one row even when nothing matches. In that case
        ' the value is DBNull, its ToString is "", and Val gives 0, so t5 shows 0.
        dt4 = objDbfunctions.FunQry(" SELECT  sum(mab)  FROM        darkhast2 where code_d='" & Val(Me.t1.Text) & "' and salmali='" & id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)
        If dt4.Rows.Count > 0 Then
            Me.t5.Clear()
            Me.t5.Text = Val(dt4.Rows(0).Item(0).ToString())
        Else
            Me.t5.Clear()
        End If
        set_sabt()
    End Sub
    ''' <summary>
    ''' Writes the grid's current row back to darkhast2, finding the row by the r value in cell 7
    ''' within the current form key. Cells are read by position: 1 is code_h, 2 code_mh, 5 Noe, 6
    ''' mab, 8 to 12 the account codes, 13 and 14 group and subgroup, 15 to 17 code_m1 to code_m3,
    ''' and 18 to 22 the code_*b columns. Reordering grid columns changes what gets saved.
    ''' </summary>
    Sub sabt2()
        Try

            Dim sql As String
            ' Every numeric cell passes through Val, so blank or non-numeric text is stored as 0.
            sql = " update  darkhast2 set  code_h=@code_h, code_g='" & Val(Me.DataGridView1.CurrentRow.Cells(8).Value.ToString()) & "', code_k='" & Val(Me.DataGridView1.CurrentRow.Cells(9).Value.ToString()) & "', code_m='" & Val(Me.DataGridView1.CurrentRow.Cells(10).Value.ToString()) & "', code_t='" & Val(Me.DataGridView1.CurrentRow.Cells(11).Value.ToString()) & "', code_t2='" & Val(Me.DataGridView1.CurrentRow.Cells(12).Value.ToString()) & "', code_mh='" & Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString()) & "', mab='" & Val(Me.DataGridView1.CurrentRow.Cells(6).Value.ToString()) & "', code_goroh='" & Val(Me.DataGridView1.CurrentRow.Cells(13).Value.ToString()) & "', code_zirgoroh='" & Val(Me.DataGridView1.CurrentRow.Cells(14).Value.ToString()) & "', code_m1='" & Val(Me.DataGridView1.CurrentRow.Cells(15).Value.ToString()) & "', code_m2='" & Val(Me.DataGridView1.CurrentRow.Cells(16).Value.ToString()) & "', code_m3='" & Val(Me.DataGridView1.CurrentRow.Cells(17).Value.ToString()) & "', code_gb='" & Val(Me.DataGridView1.CurrentRow.Cells(18).Value.ToString()) & "', code_kb='" & Val(Me.DataGridView1.CurrentRow.Cells(19).Value.ToString()) & "',          code_mb='" & Val(Me.DataGridView1.CurrentRow.Cells(20).Value.ToString()) & "', code_tb='" & Val(Me.DataGridView1.CurrentRow.Cells(21).Value.ToString()) & "', code_t2b='" & Val(Me.DataGridView1.CurrentRow.Cells(22).Value.ToString()) & "', Noe=@Noe   where  r =" & Val(Me.DataGridView1.CurrentRow.Cells(7).Value.ToString()) & "  and  code_d =" & Val(Me.t1.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    "
            Dim cmd As New SqlClient.SqlCommand()
            cmd.Connection = setcon()
            cmd.CommandText = sql
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@code_h", Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString()))
            cmd.Parameters.AddWithValue("@Noe", Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString()))
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            ' Any failure, including having no current row, is reported in a message box rather
            ' than raised.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the whole form, header and lines, but only when t4 is empty. A non-empty t4 makes
    ''' the handler report that the form is already registered and delete nothing.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If ToolStripButton4.Enabled = False Then
            Exit Sub
        End If
        ' When test_shabake returns False, the message names namekarbar as the user who has this
        ' form number open, and nothing is deleted.
        If test_shabake() = False Then
            Pmsgbox.ShowMessage(1, " کد شماره " & Me.t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


            Me.t1.Focus()
            Exit Sub
        End If
        If Me.t4.Text = "" Then
            Dim currentSalesOrderAdapter As New SqlClient.SqlDataAdapter
            Dim ds1 As New DataSet()
            currentSalesOrderAdapter.SelectCommand = New SqlClient.SqlCommand()
            currentSalesOrderAdapter.SelectCommand.Connection = setcon()
            currentSalesOrderAdapter.SelectCommand.CommandText = "SELECT * FROM  darkhast1  where code_d=@code_d and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            AddDarkhastParams(currentSalesOrderAdapter.SelectCommand)
            currentSalesOrderAdapter.SelectCommand.CommandType = CommandType.Text
            currentSalesOrderAdapter.Fill(ds1, "factor_forosh1")
            ' The form's existence is judged by its darkhast1 header. When no header is found, the
            ' user is told the form does not exist, even if darkhast2 lines remain.
            If ds1.Tables("factor_forosh1").Rows.Count > 0 Then
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" & Me.t1.Text & "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                    Dim cmd As SqlClient.SqlCommand
                    cmd = New SqlClient.SqlCommand
                    cmd.Connection = setcon()
                    ' The same command object and parameters serve both DELETEs, so the header and
                    ' lines are removed with one key. The two statements run separately, without a
                    ' transaction.
                    AddDarkhastParams(cmd)
                    cmd.CommandText = " delete from darkhast1 where code_d=@code_d and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                    cmd.CommandType = CommandType.Text
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = " delete from darkhast2 where code_d=@code_d and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                    cmd.CommandType = CommandType.Text
                    cmd.ExecuteNonQuery()
                    ' Clears the form number before reset so the screen does not point at the
                    ' deleted form.
                    Me.t1.Text = ""
                    reset()
                End If
            Else
                Pmsgbox.ShowMessage(1, "فرم شماره " & Me.t1.Text & " موجود نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If
            ds1 = Nothing
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & Me.t1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If
    End Sub
    ''' <summary>
    ''' Each time the form is first displayed, it starts from the state that reset sets up.
    ''' </summary>
    Private Sub Form_Kh_Darkhast_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        reset()
    End Sub
    ''' <summary>
    ''' Moves t1 to the lowest form number in darkhast1 within the current year and set_data scope.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Try
            ' Commits any pending grid edit first; a failure here is ignored.
            Me.DataGridView1.EndEdit()
        Catch ex As Exception
        End Try

        ' Navigation is refused while a form number is entered but t4 is blank, which the message
        ' calls not registered.
        If Trim(Me.t4.Text) = "" And Trim(Me.t1.Text) <> "" Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & Me.t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If
        Try
            ' Val turns the query result into a number before it is placed in t1. If the query
            ' throws, t1 is cleared instead.
            Me.t1.Text = Val(objDbfunctions.FunQry("SELECT min(code_d) FROM  darkhast1  where  salmali='" & id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.Int16).ToString)
        Catch ex As Exception
            Me.t1.Clear()
        End Try
    End Sub

End Class
