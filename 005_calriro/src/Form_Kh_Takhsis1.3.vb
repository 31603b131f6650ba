' Shows and edits allocation rows in Takhsis2 that belong to one Takhsis1 header. A header is
' identified by the number in t1 plus the module-level values id_salmali, code_a, code_sh, code_b,
' code_da and code_dy, and every query here filters on that seven-part key. db_show renumbers the
' detail rows' r column to 1..n, reloads them with joined account and group names, and fills the
' two total boxes. sabt2 then finds the grid's current row by r, so it depends on the numbering
' db_show leaves behind.
Option Compare Text
Imports calriro.modPublic
Imports calriro.ClsFunction
Imports calriro.set_data
Imports System.Data.SqlClient
Partial Public Class Form_Kh_Takhsis1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents t6 As calriro.fensaroTexbox.TextboxX_fensaro

    Private Sub AddKeyParameters(ByVal cmd As SqlCommand, ByVal code_d As String)
        cmd.Parameters.AddWithValue("@code_d", code_d)
        cmd.Parameters.AddWithValue("@salmali", If(CStr(id_salmali), ""))
        cmd.Parameters.AddWithValue("@code_a", If(code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
    End Sub

    Private Sub db_show()

        ' Commits a pending cell edit first. If committing throws, the method returns before
        ' touching the grid, so the user's edit stays in place.
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
            Exit Sub
        End Try

        DataGridView1.DataSource = Nothing
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        With da
            .SelectCommand = New SqlCommand
            .SelectCommand.Connection = setcon()
            ' Any exception from this load-and-renumber pass is swallowed, and execution still
            ' continues to the display query below.
            Try
                ' This first read is used only to learn the current r values so they can be
                ' renumbered. The grid is rebound to the full query further down.
                .SelectCommand.CommandText = "SELECT * FROM  Takhsis2 where code_d=@code_d and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                AddKeyParameters(.SelectCommand, Me.t1.Text)
                .SelectCommand.CommandType = CommandType.Text
                .Fill(ds, "factor_kh22")
                DataGridView1.AutoGenerateColumns = False


                Dim dv As New DataView(ds.Tables("factor_kh22"))
                ' Sorting by r makes grid row i the row with the i-th smallest stored r.
                dv.Sort = "r"


                DataGridView1.DataSource = dv
                ' Column 0 is bound to r so the loop below can read each row's old r from its
                ' first cell.
                DataGridView1.Columns(0).DataPropertyName = "r"
                If DataGridView1.Rows.Count > 0 Then
                    ' Gives each row a new r equal to its position plus one, matched by its old r.
                    ' Example: stored r values 2, 5 and 9 are updated in order. The row where r=2
                    ' becomes 1, the row where r=5 becomes 2, and the row where r=9 becomes 3.
                    For i As Integer = 0 To DataGridView1.Rows.Count - 1
                        Dim cmd2 As New SqlCommand
                        With cmd2
                            .Connection = setcon()
                            ' The old r is inserted into the text through Val, while the new r
                            ' goes in as @r. A blank cell therefore matches r=0.
                            .CommandText = " update Takhsis2 set r=@r  where code_d=@code_d and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   and r=" & Val(DataGridView1.Rows(i).Cells(0).Value.ToString) & ""
                            AddKeyParameters(cmd2, Me.t1.Text)
                            .CommandType = CommandType.Text
                            .Parameters.AddWithValue("@r", (i + 1))
                            .ExecuteNonQuery()
                        End With
                    Next
                End If
            Catch ex As Exception

            End Try

        End With

        Dim ds2 As New DataTable
        With objDbfunctions
            ' Rebuilds the rows with LEFT joins, so a detail row with no matching name row still
            ' appears with null names. name_hh is an empty placeholder column that the loop below
            ' fills. ROW_NUMBER gives a Row column in r order, and code_h is trimmed of spaces on
            ' both sides.
            ds2 = .FunQry(" select    '' as name_hh,   Ltrim(Rtrim( a.code_h)) as code_h, a.code_mh,a.mab1,a.mab2,a.code_g,a.code_k,a.code_m,a.code_t,a.code_goroh,a.code_zirgoroh,a.code_t2,a.r,ROW_NUMBER()    OVER(ORDER BY a.r ) AS Row, a.code_m1, a. code_m2, a.code_m3, kol_hasab.name_k, moein_hasab.name_m, tafsili_hasab.name_t, tafsili_hasab2.name_t2, " & _
                             "      groh_vabaste.name_m as  name_g, zirgroh_vabaste.name_m AS name_z   FROM            Takhsis2 as a LEFT OUTER JOIN  " & _
                             "                     zirgroh_vabaste ON a.code_m3 = zirgroh_vabaste.code_m3 AND a.code_m2 = zirgroh_vabaste.code_m2 AND a.code_m1 = zirgroh_vabaste.code_m1 AND " & _
                             "                a.code_zirgoroh = zirgroh_vabaste.code_m AND a.code_goroh = zirgroh_vabaste.code_groh AND a.code_dy = zirgroh_vabaste.code_dy AND    " & _
                             "                  a.code_da = zirgroh_vabaste.code_da AND a.salmali = zirgroh_vabaste.salmali LEFT OUTER JOIN  " & _
                             "                     groh_vabaste ON a.code_dy = groh_vabaste.code_dy AND a.code_da = groh_vabaste.code_da AND a.code_goroh = groh_vabaste.code_m AND  " & _
                             "                      a.salmali = groh_vabaste.salmali LEFT OUTER JOIN  " & _
                             "                       tafsili_hasab2 ON a.salmali = tafsili_hasab2.salmali AND a.code_g = tafsili_hasab2.code_g AND a.code_k = tafsili_hasab2.code_k AND  " & _
                             "                        a.code_m = tafsili_hasab2.code_m AND a.code_t = tafsili_hasab2.code_t AND a.code_t2 = tafsili_hasab2.code_t2 AND a.code_da = tafsili_hasab2.code_da AND  " & _
                             "                        a.code_dy = tafsili_hasab2.code_dy LEFT OUTER JOIN  " & _
                             "                       tafsili_hasab ON a.code_dy = tafsili_hasab.code_dy AND a.code_da = tafsili_hasab.code_da AND a.code_t = tafsili_hasab.code_t AND  " & _
                             "                       a.code_m = tafsili_hasab.code_m AND a.code_k = tafsili_hasab.code_k AND a.code_g = tafsili_hasab.code_g AND a.salmali = tafsili_hasab.salmali LEFT OUTER JOIN  " & _
                             "                         moein_hasab ON a.code_dy = moein_hasab.code_dy AND a.code_da = moein_hasab.code_da AND a.salmali = moein_hasab.salmali AND  " & _
                             "                        a.code_g = moein_hasab.code_g AND a.code_k = moein_hasab.code_k AND a.code_m = moein_hasab.code_m LEFT OUTER JOIN " & _
                             "                 kol_hasab ON a.salmali = kol_hasab.salmali AND a.code_g = kol_hasab.code_g AND a.code_k = kol_hasab.code_k AND a.code_dy = kol_hasab.code_dy AND     a.code_da = kol_hasab.code_da  where a.code_d =" & Val(Me.t1.Text) & " and a.salmali=" & Val(id_salmali) & " and a.code_a='" & code_a & "'  and a.code_sh='" & code_sh & "' and a.code_b='" & code_b & "' and a.code_da='" & code_da & "' and a.code_dy='" & code_dy & "'  order by a.r  ", DataType.DataTable)
        End With
        If ds2.Rows.Count > 0 Then

            Dim i2 As Integer
            i2 = 0
            ' Builds name_hh by joining the non-empty names with "/" in the order kol, moein,
            ' tafsili, tafsili2, group, subgroup. Example: name_k "A", an empty name_m and name_t
            ' "B" give "A/B". Because the start value is always name_k, an empty name_k followed
            ' by name_m "M" gives "/M".
            For i2 = 0 To ds2.Rows.Count - 1
                Dim namehesab As String = ""
                namehesab = ds2.Rows(i2).Item("name_k").ToString.Trim
                If (ds2.Rows(i2).Item("name_k").ToString.Trim <> "") Then
                    namehesab = ds2.Rows(i2).Item("name_k").ToString.Trim
                End If
                If (ds2.Rows(i2).Item("name_m").ToString.Trim <> "") Then
                    namehesab = namehesab & "/" & ds2.Rows(i2).Item("name_m").ToString.Trim
                End If
                If (ds2.Rows(i2).Item("name_t").ToString.Trim <> "") Then
                    namehesab = namehesab & "/" & ds2.Rows(i2).Item("name_t").ToString.Trim
                End If
                If (ds2.Rows(i2).Item("name_t2").ToString.Trim <> "") Then
                    namehesab = namehesab & "/" & ds2.Rows(i2).Item("name_t2").ToString.Trim
                End If
                If (ds2.Rows(i2).Item("name_g").ToString.Trim <> "") Then
                    namehesab = namehesab & "/" & ds2.Rows(i2).Item("name_g").ToString.Trim
                End If
                If (ds2.Rows(i2).Item("name_z").ToString.Trim <> "") Then
                    namehesab = namehesab & "/" & ds2.Rows(i2).Item("name_z").ToString.Trim
                End If
                ' These four fixed code_g values replace the whole joined path with fixed text.
                ' The checks come after the joining, so they always take precedence.
                If (ds2.Rows(i2).Item("code_g").ToString.Trim = "10001") Then
                    namehesab = "كمك از محل درآمدهاي عمومي(بابت تعهدات قطعي شده سنواتي )"
                End If
                If (ds2.Rows(i2).Item("code_g").ToString.Trim = "10002") Then
                    namehesab = "كمك از محل واگذاري دارايي هاي مالي(بابت تعهدات قطعي شده سنواتي )"
                End If
                If (ds2.Rows(i2).Item("code_g").ToString.Trim = "10003") Then
                    namehesab = "كمك از محل منابع عمومي سازمان‌ها، موسسات و شركت‌هاي تابعه (بابت تعهدات قطعي شده سنواتي )"
                End If
                If (ds2.Rows(i2).Item("code_g").ToString.Trim = "10004") Then
                    namehesab = "کمک از محل واگذاری دارایی های سرمایه ای (بابت تعهدات قطعی شده سنواتی سرمایه ای )"
                End If
                ' The path is stored in the DataTable row itself, so the grid shows it through the
                ' column bound to name_hh.
                ds2.Rows(i2).Item("name_hh") = namehesab

            Next
        End If
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        ' Clearing the source before rebinding to ds2 resets the earlier DataView binding. With
        ' AutoGenerateColumns off, the designed columns pick up ds2 fields by their
        ' DataPropertyName.
        DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = ds2

        Dim StyleBackColor As DataGridViewCellStyle = New DataGridViewCellStyle()
        StyleBackColor.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = StyleBackColor

        ds = Nothing


        ' Deselects the first cell after binding, so no row looks chosen when the grid is shown.
        If (DataGridView1.RowCount > 0) Then
            DataGridView1.Rows(0).Cells(0).Selected = False
        End If

        Dim ds3 As New DataTable
        With objDbfunctions
            ' An aggregate query with no GROUP BY returns one row even when no detail rows match.
            ' In that case the sums are NULL, and Val turns their text into 0. t5 receives the
            ' mab1 total and t6 receives the mab2 total.
            ds3 = .FunQry(" SELECT  sum(mab1),sum(mab2)  FROM        Takhsis2 where code_d='" & Val(Me.t1.Text) & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        End With
        If ds3.Rows.Count > 0 Then
            Me.t5.Clear()
            Me.t5.Text = Val(ds3.Rows(0).Item(0).ToString)
            Me.t6.Clear()
            Me.t6.Text = Val(ds3.Rows(0).Item(1).ToString)
        Else
            Me.t6.Clear()
            Me.t5.Clear()
        End If

        set_sabt()
    End Sub

    ''' <summary>
    ''' Writes the grid's current row back to Takhsis2, finding the row by the r in cell 7 within
    ''' the current key. Cells 4 and 5 go to mab1 and mab2, cell 1 to code_h with quotes doubled,
    ''' and cells 2 and 8–17 to the code fields through Val. The column order of the grid is
    ''' therefore part of this contract. Any exception, including one from a missing current row, is
    ''' shown in a message box.
    ''' </summary>
    Public Sub sabt2()
        Try
            With modPublic.objDbfunctions
                .FunQry(" update  Takhsis2 set  mab1='" & Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString) & "', mab2='" & Val(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString) & "', code_h='" & Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString).Replace("'", "''") & "', code_g='" & Val(Me.DataGridView1.CurrentRow.Cells(8).Value.ToString) & "', code_k='" & Val(Me.DataGridView1.CurrentRow.Cells(9).Value.ToString) & "', code_m='" & Val(Me.DataGridView1.CurrentRow.Cells(10).Value.ToString) & "', code_t='" & Val(Me.DataGridView1.CurrentRow.Cells(11).Value.ToString) & "', code_t2='" & Val(Me.DataGridView1.CurrentRow.Cells(12).Value.ToString) & "', code_mh='" & Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString) & "', code_goroh='" & Val(Me.DataGridView1.CurrentRow.Cells(13).Value.ToString) & "', code_zirgoroh='" & Val(Me.DataGridView1.CurrentRow.Cells(14).Value.ToString) & "', code_m1='" & Val(Me.DataGridView1.CurrentRow.Cells(15).Value.ToString) & "', code_m2='" & Val(Me.DataGridView1.CurrentRow.Cells(16).Value.ToString) & "', code_m3='" & Val(Me.DataGridView1.CurrentRow.Cells(17).Value.ToString) & "'   where  r =" & Val(Me.DataGridView1.CurrentRow.Cells(7).Value.ToString) & "  and  code_d =" & Val(Me.t1.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", DataType.DataTable)
            End With
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End Try
    End Sub
    ''' <summary>
    ''' Deletes the header and all its detail rows for the key in t1, after confirming with the
    ''' user.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If Me.ToolStripButton4.Enabled = False Then
            Exit Sub
        End If
        ' When test_shabake returns False, the user is told which t1 number is held by the user in
        ' namekarbar. Focus then returns to t1 and nothing is deleted.
        If test_shabake() = False Then
            Pmsgbox.ShowMessage(1, " کد شماره " & Me.t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.t1.Focus()
            Exit Sub
        End If
        ' Deletion is offered only while t4 is empty. Otherwise a message is shown and no rows
        ' change.
        If Me.t4.Text = "" Then
            Dim da As New SqlDataAdapter
            Dim ds As New DataSet
            With da
                .SelectCommand = New SqlCommand
                .SelectCommand.Connection = setcon()
                ' Checks that a header exists for the key, so the confirmation is only asked about
                ' a form that is really there.
                .SelectCommand.CommandText = "SELECT * FROM  Takhsis1  where code_d=@code_d and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                AddKeyParameters(.SelectCommand, Me.t1.Text)
                .SelectCommand.CommandType = CommandType.Text
                .Fill(ds, "factor_forosh1")
            End With
            If ds.Tables("factor_forosh1").Rows.Count > 0 Then
                Dim msgresult As DialogResult = Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" & Me.t1.Text & "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                If msgresult = Windows.Forms.DialogResult.Yes Then
                    Dim cmd As New SqlCommand
                    ' The same command is reused for both deletes. Its key parameters stay
                    ' attached, so the Takhsis2 delete filters on the same values as the Takhsis1
                    ' delete.
                    With cmd
                        .Connection = setcon()
                        .CommandText = " delete from Takhsis1 where code_d=@code_d and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                        AddKeyParameters(cmd, Me.t1.Text)
                        .CommandType = CommandType.Text
                        .ExecuteNonQuery()

                        .CommandText = " delete from Takhsis2 where code_d=@code_d and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                        .CommandType = CommandType.Text
                        .ExecuteNonQuery()
                    End With
                    ' After both deletes, t1 is cleared before reset, so the form no longer points
                    ' at the removed number.
                    Me.t1.Text = ""
                    reset()
                End If
            Else
                Pmsgbox.ShowMessage(1, "فرم شماره " & Me.t1.Text & " موجود نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If
            ds = Nothing
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & Me.t1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' Each time the form is shown, it starts from reset.
    ''' </summary>
    Private Sub Form_Kh_Darkhast_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        reset()

    End Sub


    ''' <summary>
    ''' Moves t1 to the lowest code_d stored in Takhsis1 for the other six key values.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        ' The move goes ahead when t4 has text or t1 is blank. Example: t1 "5" with t4 empty shows
        ' a message and stops, while an empty t1 goes ahead.
        If (Trim(Me.t4.Text) <> "") Or (Trim(Me.t1.Text) = "") Then

        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & Me.t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Try
            ' code_d is left out of this filter, so the minimum covers every header for the
            ' current six values. Any failure in the query or conversion clears t1 instead.
            Me.t1.Text = Val(objDbfunctions.FunQry("SELECT min(code_d) FROM  Takhsis1  where  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.Int16).ToString)


        Catch ex As Exception
            Me.t1.Clear()

        End Try

    End Sub

End Class
