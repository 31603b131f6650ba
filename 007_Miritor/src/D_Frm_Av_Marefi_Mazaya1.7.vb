' Links employment types to a named benefit and shows those links in a grid, with each link's
' account code and names. dg_show_estekhdam first adds a link for every employment type that lacks
' one, for one unit or, when NoeMali is 3, for every registered dehyari row. While doing so it
' overwrites the shared set_data unit codes and then restores them. It then reads back the current
' unit's links, fills account codes and names with per-row lookups, and ticks the types that have
' a features record. reset_estekhdam and the TextBoxX4 filter handler drive this reload, and the
' filter is kept in s2, which the grid query appends. sabt_jozi_1 either saves through sabt_mazaya
' or moves to the employment tab once a benefit row is selected.
Partial Public Class D_Frm_Av_Marefi_Mazaya1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills DataGridView3 for the benefit named in TextBoxX6, after adding missing link rows for
    ''' each covered unit. The accounting values code_t, code_m, code_k, code_g, code_t2, code_v1,
    ''' code_v2 and code_m1 to code_m3 are inserted as they stand when this runs.
    ''' </summary>
    Private Sub dg_show_estekhdam()

        Dim dt As New DataTable
        Dim code_a As String
        Dim code_b As String
        Dim code_da As String
        Dim code_dy As String
        Dim code_sh As String
        ' The loop below overwrites the unit codes in set_data, which is shared state, so they are
        ' copied here and written back after it.
        code_a = set_data.code_a
        code_sh = set_data.code_sh
        code_b = set_data.code_b
        code_da = set_data.code_da
        code_dy = set_data.code_dy

        Dim dt2 As New DataTable

        ' Otherwise a constant select turns the current unit codes into a one-row table, so the
        ' same loop serves both cases.
        If set_narmafzar.NoeMali = 3 Then

            dt2 = objDbfunctions.FunQry(" select code_a,code_sh,code_b,code_da,code_dy  from dehyari where sabt='1'   ", ClsFunction.DataType.DataTable)
        Else
            dt2 = objDbfunctions.FunQry(" select '" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "' ", ClsFunction.DataType.DataTable)

        End If

        If dt2.Rows.Count > 0 Then

            For i As Integer = 0 To dt2.Rows.Count - 1



                ' Pointing set_data at this row's unit makes the lookup and inserts below target
                ' that unit.
                set_data.code_a = dt2.Rows(i)(0).ToString
                set_data.code_sh = dt2.Rows(i)(1).ToString
                set_data.code_b = dt2.Rows(i)(2).ToString
                set_data.code_da = dt2.Rows(i)(3).ToString
                set_data.code_dy = dt2.Rows(i)(4).ToString


                ' Only types not yet linked to this benefit in this unit come back, so repeated
                ' loads add no duplicate rows. With no benefit name nothing is linked.
                dt = objDbfunctions.FunQry("select code_estekhdam from p_estekhdam where code_estekhdam not in (select code_estekhdam from p_mazaya_estekhdam_hesab where name_mazaya=N'" & Trim(TextBoxX6.Text).Replace("'", "''") & "'     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  )  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)

                If dt.Rows.Count > 0 AndAlso Trim(TextBoxX6.Text) <> "" Then

                    For Each item In dt.Rows
                        ' The benefit name is stored trimmed, and code_estekhdam goes through Val,
                        ' so text such as 12a is stored as 12 and non-numeric text as 0.
                        Dim Cmd_me As New SqlClient.SqlCommand
                        Cmd_me.Connection = ClsFunction.setcon()
                        Cmd_me.CommandText = "insert into p_mazaya_estekhdam_hesab (name_mazaya,code_estekhdam,code_t,code_m,code_k,code_g,code_t2    ,  code_a, code_sh, code_b, code_da, code_dy,code_v1,code_v2,code_m1,code_m2,code_m3) values(@name_mazaya,@code_estekhdam,@code_t,@code_m,@code_k,@code_g,@code_t2    ,  @code_a, @code_sh, @code_b, @code_da, @code_dy,@code_v1,@code_v2,@code_m1,@code_m2,@code_m3)"
                        Cmd_me.Parameters.AddWithValue("@name_mazaya", Trim(TextBoxX6.Text))
                        Cmd_me.Parameters.AddWithValue("@code_estekhdam", Val(item.Item(0).ToString))
                        Cmd_me.Parameters.AddWithValue("@code_t", code_t)
                        Cmd_me.Parameters.AddWithValue("@code_m", code_m)
                        Cmd_me.Parameters.AddWithValue("@code_k", code_k)
                        Cmd_me.Parameters.AddWithValue("@code_g", code_g)
                        Cmd_me.Parameters.AddWithValue("@code_t2", code_t2)
                        Cmd_me.Parameters.AddWithValue("@code_a", set_data.code_a)
                        Cmd_me.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        Cmd_me.Parameters.AddWithValue("@code_b", set_data.code_b)
                        Cmd_me.Parameters.AddWithValue("@code_da", set_data.code_da)
                        Cmd_me.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        Cmd_me.Parameters.AddWithValue("@code_v1", code_v1)
                        Cmd_me.Parameters.AddWithValue("@code_v2", code_v2)
                        Cmd_me.Parameters.AddWithValue("@code_m1", code_m1)
                        Cmd_me.Parameters.AddWithValue("@code_m2", code_m2)
                        Cmd_me.Parameters.AddWithValue("@code_m3", code_m3)
                        ' A failed insert is reported and the loop goes on with the next type.
                        Try
                            Cmd_me.ExecuteNonQuery()

                        Catch ex As Exception
                            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        End Try
                    Next
                End If
            Next
        End If

        ' Restoring the saved codes makes the display below use the form's own unit; with NoeMali
        ' 3 and three units, set_data would otherwise still hold the third unit.
        set_data.code_a = code_a
        set_data.code_sh = code_sh
        set_data.code_b = code_b
        set_data.code_da = code_da
        set_data.code_dy = code_dy

        ' If the grid cannot be unbound, the method stops without showing anything.
        Try
            DataGridView3.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try

        ' With no benefit name the grid is left empty.
        If Trim(TextBoxX6.Text) = "" Then
            Exit Sub
        End If

        ' code_h, name_h and name_k are empty placeholders filled per row below. s2 adds the
        ' optional employment-type filter. The subquery keeps only links whose type still exists
        ' in p_estekhdam for the same code_da and code_dy.
        dt = objDbfunctions.FunQry("SELECT code_estekhdam,(select noe_estekhdam from p_estekhdam where a.code_estekhdam=code_estekhdam and a.code_dy=code_dy and a.code_da=code_da) as noe_estekhdam,'' as code_h,'' as name_h,'' as name_k,code_g,code_k,code_m,code_t,code_t2,code_v1, code_v2,  code_m1,   code_m2, code_m3 from  p_mazaya_estekhdam_hesab as a  where name_mazaya=N'" & Trim(TextBoxX6.Text).Replace("'", "''") & "'   and code_estekhdam in (select code_estekhdam from p_estekhdam where a.code_estekhdam=code_estekhdam and a.code_dy=code_dy and a.code_da=code_da)   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   " & s2 & "  order by code_estekhdam ", ClsFunction.DataType.DataTable)


        If dt.Rows.Count > 0 Then

            For i As Integer = 0 To dt.Rows.Count - 1


                Dim name_h As String = ""
                Dim name_m As String = ""
                Dim name_k As String = ""


                ' One Try covers all lookups of a row, so a failure keeps whatever was assigned so
                ' far, leaves the rest empty and lets the loop go on.
                Try

                    name_h = objDbfunctions.FunQry("select code_h  from code_hasab  where  code_g='" & Val(dt.Rows(i).Item("code_g").ToString) & "' and code_k='" & Val(dt.Rows(i).Item("code_k").ToString) & "' and code_m='" & Val(dt.Rows(i).Item("code_m").ToString) & "' and code_t='" & Val(dt.Rows(i).Item("code_t").ToString) & "' and code_t2='" & Val(dt.Rows(i).Item("code_t2").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.[string]).ToString.Trim

                    name_m = objDbfunctions.FunQry("select name_m  from code_hasab  where  code_g='" & Val(dt.Rows(i).Item("code_g").ToString) & "' and code_k='" & Val(dt.Rows(i).Item("code_k").ToString) & "' and code_m='" & Val(dt.Rows(i).Item("code_m").ToString) & "' and code_t='" & Val(dt.Rows(i).Item("code_t").ToString) & "' and code_t2='" & Val(dt.Rows(i).Item("code_t2").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.[string]).ToString.Trim

                    name_k = objDbfunctions.FunQry("select name_k  from kol_hasab  where  code_g='" & Val(dt.Rows(i).Item("code_g").ToString) & "' and code_k='" & Val(dt.Rows(i).Item("code_k").ToString) & "'  and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.[string]).ToString.Trim

                    ' A positive code_v1 adds a dependent account. Its code is appended straight
                    ' onto the main code, so 1101 and 05 show as 110105. Its name follows the main
                    ' name after " - ".
                    If Val(dt.Rows(i).Item("code_v1").ToString) > 0 Then
                        name_h += objDbfunctions.FunQry("select code_h  from code_hasabvabaste  where  code_groh='" & Val(dt.Rows(i).Item("code_v1").ToString) & "' and code_m='" & Val(dt.Rows(i).Item("code_v2").ToString) & "' and code_m1='" & Val(dt.Rows(i).Item("code_m1").ToString) & "' and code_m2='" & Val(dt.Rows(i).Item("code_m2").ToString) & "' and code_m3='" & Val(dt.Rows(i).Item("code_m3").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.[string])
                        name_m = name_m & " - " & objDbfunctions.FunQry("select name_h  from code_hasabvabaste  where  code_groh='" & Val(dt.Rows(i).Item("code_v1").ToString) & "' and code_m='" & Val(dt.Rows(i).Item("code_v2").ToString) & "' and code_m1='" & Val(dt.Rows(i).Item("code_m1").ToString) & "' and code_m2='" & Val(dt.Rows(i).Item("code_m2").ToString) & "' and code_m3='" & Val(dt.Rows(i).Item("code_m3").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.[string])

                    End If

                Catch ex As Exception

                End Try


                dt.Rows(i).Item("code_h") = name_h
                dt.Rows(i).Item("name_h") = name_m
                dt.Rows(i).Item("name_k") = name_k

            Next

        End If

        ' With column generation off, only the designer columns show. Columns 0 to 3 and 6 are
        ' bound by name here, while 4 and 5 stay unbound and are set by hand below.
        DataGridView3.AutoGenerateColumns = False
        DataGridView3.DataSource = dt

        DataGridView3.Columns(0).DataPropertyName = "code_estekhdam"
        DataGridView3.Columns(1).DataPropertyName = "noe_estekhdam"
        DataGridView3.Columns(2).DataPropertyName = "code_h"
        DataGridView3.Columns(3).DataPropertyName = "name_h"
        DataGridView3.Columns(6).DataPropertyName = "name_k"

        Try

            ' With no current row this throws, and the clearing of TextboxX_chekadAll2 is skipped
            ' as well.
            DataGridView3.CurrentRow.Selected = False
            TextboxX_chekadAll2.Text = ""
        Catch ex As Exception

        End Try
        ' Column 4 is ticked for each type that has a p_av_mazaya_khososiat row for this benefit
        ' and unit, and column 5 is set to False on every row.
        If DataGridView3.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView3.Rows.Count - 1
                dt = objDbfunctions.FunQry("SELECT sale_sodor from p_av_mazaya_khososiat where name_mazaya=N'" & Trim(TextBoxX6.Text).Replace("'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.Rows(i).Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    DataGridView3.Rows(i).Cells(4).Value = True


                End If
                DataGridView3.Rows(i).Cells(5).Value = False
            Next
        End If
    End Sub
    ''' <summary>
    ''' While SaveToolStripButton is enabled, the benefit is saved through sabt_mazaya and the
    ''' method returns either way, clearing TextBox3 and ComboBox3 only on success. Otherwise it
    ''' moves to the employment tab once a benefit row is selected in DataGridView2.
    ''' </summary>
    Private Sub sabt_jozi_1()
        If SaveToolStripButton.Enabled = True Then

            If sabt_mazaya() = True Then
                TextBox3.Clear()
                ComboBox3.SelectedItem = Nothing
            Else
                Exit Sub
            End If
            Exit Sub
        End If
        ' Without a selected benefit, the inputs are cleared and focus returns to DataGridView2 so
        ' one can be picked.
        If DataGridView2.SelectedRows.Count = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا مزایا را انتخاب نمائید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox3.Clear()
            ComboBox3.SelectedItem = Nothing
            Me.ActiveControl = DataGridView2
            Exit Sub
        End If

        ' allow_tabChenge is True only around this programmatic switch to TabItem3 and goes back
        ' to False right after.
        allow_tabChenge = True
        TabControl2.SelectedTab = TabItem3
        allow_tabChenge = False
    End Sub
    ''' <summary>
    ''' Reloads the employment grid for the benefit name in TextBox2 and sets the toolbar: edit
    ''' enabled, save disabled, delete disabled and hidden, new hidden.
    ''' </summary>
    Private Sub reset_estekhdam()
        ' Clearing the filter first empties s2 through TextBoxX4_TextChanged, so the reload below
        ' lists every type. If the box held text, that handler also reloads once with the previous
        ' benefit name.
        TextBoxX4.Clear()
        TextBoxX6.Text = Trim(TextBox2.Text)
        dg_show_estekhdam()
        SaveToolStripButton.Enabled = False
        editToolStripButton.Enabled = True
        deleteToolStripButton.Enabled = False
        NewToolStripButton.Visible = False
        deleteToolStripButton.Visible = False
        ' The first row is selected and its employment-type text copied to TextboxX_chekadAll2; on
        ' an empty grid the exception is swallowed and that text is left as it was.
        Try
            DataGridView3.Rows(0).Selected = True
            Me.ActiveControl = DataGridView3
            TextboxX_chekadAll2.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Each text change rebuilds the filter and reloads the grid, which also reruns the insert pass
    ''' of dg_show_estekhdam.
    ''' </summary>
    Private Sub TextBoxX4_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX4.TextChanged
        If Trim(TextBoxX4.Text) <> "" Then
            ' Quotes in the typed text are doubled, so ab'c becomes ab''c in the like pattern. The
            ' clause then goes through ClsFunction.toPersianSQL before it is stored in s2.
            s2 = " and  " & ClsFunction.toPersianSQL(" noe_estekhdam like N'%" & Trim(TextBoxX4.Text).Replace("'", "''") & "%' ")
        Else
            s2 = ""
        End If
        dg_show_estekhdam()
    End Sub
End Class
