' Keeps, for one obligation name held in TextBoxX5, a link row to each employment type, fills in
' any missing links, and shows each link's account codes and names in DataGridView3.
' dg_show_estekhdam does the loading. reset_estekhdam copies TextBox2 into TextBoxX5 and then
' calls it, and the TextBoxX4 filter rebuilds the shared s2 clause and calls it again. Every query
' is limited by the shared code_a, code_sh, code_b, code_da and code_dy values, and account
' lookups also by id_salmali. Closing the form first purges detail rows with a zero year or month,
' then refuses to close while the open tab holds unsaved work; function keys map to close and
' toolbar actions.
Imports Miritor.set_data
Imports chekad.modPublic
Imports Miritor.ClsFunction
Imports fensaro
Imports chekad.Pmsgbox
Imports combobox_chekad.combobox_chekad
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Partial Public Class D_Frm_Av_marefi_Taahodat_karfarma11
    Inherits System.Windows.Forms.Form

    '-------------------------
    '-----------------------
    '-------------------
    Private Sub dg_show_estekhdam()
        ' One variable holds three different result sets in turn: missing employment types, then
        ' the grid's rows, then the per-row detail checks.
        Dim dt As New DataTable
        ' Adds a link row for every employment type in the same company codes that has no row yet
        ' for this obligation name, so each load fills in any missing types. With no name nothing
        ' is linked.
        dt = objDbfunctions.FunQry("select code_estekhdam from p_estekhdam where code_estekhdam not in (select code_estekhdam from p_taahodat_estekhdam_hesab where " + toPersianSQL(" name_taahodat=N'" & Trim(TextBoxX5.Text).Replace("'", "''") & "' ") + "      and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'  )      and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'  ", DataType.DataTable)
        ' The missing-type query runs even with an empty name; only this guard stops the inserts.
        If dt.Rows.Count > 0 AndAlso Trim(TextBoxX5.Text) <> "" Then
            For Each r In dt.Rows
                ' Each row gets its own command and a connection from setcon.
                Dim cmd As New SqlCommand
                cmd.Connection = setcon()
                cmd.CommandText = "insert into p_taahodat_estekhdam_hesab (name_taahodat,code_estekhdam,code_t,code_m,code_k,code_g,code_t2 ,  code_a, code_sh, code_b, code_da, code_dy,code_v1,code_v2,code_m1,code_m2,code_m3) values(@name_taahodat,@code_estekhdam,@code_t,@code_m,@code_k,@code_g,@code_t2 ,  @code_a, @code_sh, @code_b, @code_da, @code_dy,@code_v1,@code_v2,@code_m1,@code_m2,@code_m3)"
                cmd.Parameters.AddWithValue("@name_taahodat", Trim(TextBoxX5.Text))
                ' Val turns the code into a number, so a non-numeric code is stored as 0.
                cmd.Parameters.AddWithValue("@code_estekhdam", Val(r.Item(0).ToString))
                ' Every new link row copies the form's current account and dependent-account
                ' codes, so all rows added in one pass start with the same values.
                cmd.Parameters.AddWithValue("@code_t", code_t)
                cmd.Parameters.AddWithValue("@code_m", code_m)
                cmd.Parameters.AddWithValue("@code_k", code_k)
                cmd.Parameters.AddWithValue("@code_g", code_g)
                '-------------------------
                cmd.Parameters.AddWithValue("@code_t2", code_t2)

                '---------------------
                cmd.Parameters.AddWithValue("@code_a", code_a)
                cmd.Parameters.AddWithValue("@code_sh", code_sh)
                cmd.Parameters.AddWithValue("@code_b", code_b)
                cmd.Parameters.AddWithValue("@code_da", code_da)
                cmd.Parameters.AddWithValue("@code_dy", code_dy)
                '---------------------------------
                cmd.Parameters.AddWithValue("@code_v1", code_v1)
                cmd.Parameters.AddWithValue("@code_v2", code_v2)
                cmd.Parameters.AddWithValue("@code_m1", code_m1)
                cmd.Parameters.AddWithValue("@code_m2", code_m2)
                cmd.Parameters.AddWithValue("@code_m3", code_m3)
                Try
                    ' A failed insert shows its error and skips only that type; the loop continues.
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End Try

            Next
        End If
        ' If clearing the old binding throws, the method stops and the grid keeps its previous
        ' rows.
        Try
            DataGridView3.DataSource = Nothing
        Catch ex As Exception : Exit Sub : End Try
        ' An empty name leaves the grid empty, since the binding was already cleared.
        If Trim(TextBoxX5.Text) = "" Then Exit Sub
        ' The employment type name comes from a correlated subquery matched on code, code_dy and
        ' code_da. code_h, name_h and name_k start as empty placeholder columns so they can be
        ' filled per row and bound. s2 adds the TextBoxX4 filter.
        dt = objDbfunctions.FunQry("SELECT code_estekhdam,(select noe_estekhdam from p_estekhdam where a.code_estekhdam=code_estekhdam and a.code_dy=code_dy and a.code_da=code_da) as noe_estekhdam," & _
                                    "'' as code_h,'' as name_h,'' as name_k,code_g,code_k,code_m,code_t,code_t2,code_v1, code_v2,  code_m1,   code_m2, code_m3 from  p_taahodat_estekhdam_hesab as a  " & _
                                    " where (name_taahodat=N'" + Trim(TextBoxX5.Text).Replace("'", "''") + "')   " + s2 + "      and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'    order by code_estekhdam ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' Each row costs three to five separate lookup queries.
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim code_h As String = ""
                Dim name_h As String = ""
                Dim name_k As String = ""
                Try
                    ' The account code is found by matching the row's code_g, code_k, code_m,
                    ' code_t and code_t2 in the current id_salmali and scope values.
                    code_h = objDbfunctions.FunQry("select code_h  from code_hasab  where  code_g='" & Val(dt.Rows(i)("code_g").ToString) & "' and code_k='" & Val(dt.Rows(i)("code_k").ToString) & "' and code_m='" & Val(dt.Rows(i)("code_m").ToString) & "' and code_t='" & Val(dt.Rows(i)("code_t").ToString) & "' and code_t2='" & Val(dt.Rows(i)("code_t2").ToString) & "' and  salmali='" & id_salmali & "' and  code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'   ", DataType.String).ToString.Trim
                    name_h = objDbfunctions.FunQry("select name_m  from code_hasab  where  code_g='" & Val(dt.Rows(i)("code_g").ToString) & "' and code_k='" & Val(dt.Rows(i)("code_k").ToString) & "' and code_m='" & Val(dt.Rows(i)("code_m").ToString) & "' and code_t='" & Val(dt.Rows(i)("code_t").ToString) & "' and code_t2='" & Val(dt.Rows(i)("code_t2").ToString) & "' and  salmali='" & id_salmali & "' and  code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'   ", DataType.String).ToString.Trim
                    ' The ledger name matches only code_g and code_k, so it can be found even when
                    ' the fuller code_hasab match fails.
                    name_k = objDbfunctions.FunQry("select name_k  from kol_hasab  where  code_g='" & Val(dt.Rows(i)("code_g").ToString) & "' and code_k='" & Val(dt.Rows(i)("code_k").ToString) & "'  and  salmali='" & id_salmali & "' and  code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'   ", DataType.String).ToString.Trim
                    ' A positive code_v1 extends the result with a dependent account. The codes
                    ' join with no separator and the names with " - ". For example, code_h "1101"
                    ' and a dependent code "05" give "110105". The dependent parts are not
                    ' trimmed.
                    If Val(dt.Rows(i)("code_v1").ToString) > 0 Then
                        code_h = code_h + objDbfunctions.FunQry("select code_h  from code_hasabvabaste  where  code_groh='" & Val(dt.Rows(i)("code_v1").ToString) & "' and code_m='" & Val(dt.Rows(i)("code_v2").ToString) & "' and code_m1='" & Val(dt.Rows(i)("code_m1").ToString) & "' and code_m2='" & Val(dt.Rows(i)("code_m2").ToString) & "' and code_m3='" & Val(dt.Rows(i)("code_m3").ToString) & "' and  salmali='" & id_salmali & "' and  code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'   ", DataType.String)
                        name_h = name_h + " - " & objDbfunctions.FunQry("select name_h  from code_hasabvabaste  where  code_groh='" & Val(dt.Rows(i)("code_v1").ToString) & "' and code_m='" & Val(dt.Rows(i)("code_v2").ToString) & "' and code_m1='" & Val(dt.Rows(i)("code_m1").ToString) & "' and code_m2='" & Val(dt.Rows(i)("code_m2").ToString) & "' and code_m3='" & Val(dt.Rows(i)("code_m3").ToString) & "' and  salmali='" & id_salmali & "' and  code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'   ", DataType.String)
                    End If
                Catch ex As Exception

                End Try
                ' The computed values go into the placeholder columns before binding, so the grid
                ' shows them.
                dt.Rows(i)("code_h") = code_h
                dt.Rows(i)("name_h") = name_h
                dt.Rows(i)("name_k") = name_k
            Next
        End If
        ' Turning off auto-generation keeps the designer columns, which are bound by position.
        ' Columns 4 and 5 stay unbound and are set by the loop below.
        DataGridView3.AutoGenerateColumns = False
        DataGridView3.DataSource = dt
        DataGridView3.Columns(0).DataPropertyName = "code_estekhdam"
        DataGridView3.Columns(1).DataPropertyName = "noe_estekhdam"
        DataGridView3.Columns(2).DataPropertyName = "code_h"
        DataGridView3.Columns(3).DataPropertyName = "name_h"
        DataGridView3.Columns(6).DataPropertyName = "name_k"
        ' CurrentRow is Nothing on an empty grid. The exception is swallowed, and
        ' TextboxX_chekadAll2 is then not cleared.
        Try
            DataGridView3.CurrentRow.Selected = False
            TextboxX_chekadAll2.Text = ""
        Catch ex As Exception : End Try
        ' The grid keeps the table bound above; giving dt a new table inside this loop does not
        ' change the grid's data source.
        If DataGridView3.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView3.Rows.Count - 1
                ' Checks whether the obligation has any detail row for this employment type. Cell
                ' 4 is ticked when one exists.
                dt = objDbfunctions.FunQry("SELECT sale_sodor from p_av_taahodat_khososiat where name_taahodat=N'" + Trim(TextBoxX5.Text).Replace("'", "''") + "' and code_estekhdam = '" & Val(DataGridView3.Rows(i).Cells(0).Value.ToString) & "'      and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'  ", DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    DataGridView3.Rows(i).Cells(4).Value = True
                End If
                ' Cell 5 is cleared on every load, whatever its previous value.
                DataGridView3.Rows(i).Cells(5).Value = False
            Next
        End If
    End Sub

    ''' <summary>
    ''' Enter in the filter box moves focus to the grid and selects its first row. The Try blocks
    ''' cover an empty grid or a missing current row.
    ''' </summary>
    Private Sub TextBoxX4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX4.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try : DataGridView3.CurrentRow.Selected = False : Catch ex As Exception : End Try
            Me.ActiveControl = DataGridView3
            Try
                DataGridView3.CurrentCell = DataGridView3.Rows(0).Cells(0)
                DataGridView3.Rows(0).Selected = True
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' If the filter box held text, Clear raises TextBoxX4_TextChanged, which empties s2 and
    ''' reloads with the previous name. The grid is then reloaded again below with the new name.
    ''' </summary>
    Private Sub reset_estekhdam()
        TextBoxX4.Clear()


        TextBoxX5.Text = Trim(TextBox2.Text)
        dg_show_estekhdam()
        ' Leaves only edit enabled. Hiding New and Delete also turns off F2 and F5 in the form's
        ' KeyDown handler, which check Visible.
        Me.SaveToolStripButton.Enabled = False
        Me.editToolStripButton.Enabled = True
        Me.deleteToolStripButton.Enabled = False

        Me.NewToolStripButton.Visible = False
        Me.deleteToolStripButton.Visible = False

        Try
            DataGridView3.Rows(0).Selected = True
            Me.ActiveControl = DataGridView3
            ' Shows the first row's employment type name; on an empty grid this fails silently.
            TextboxX_chekadAll2.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
        Catch ex As Exception : End Try

    End Sub
    Private Sub TextBoxX4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged

        If Trim(TextBoxX4.Text) <> "" Then
            ' Quotes in the filter text are doubled before it goes into the LIKE pattern. For
            ' example, typing ab gives " and  noe_estekhdam like N'%ab%' " after toPersianSQL.
            s2 = " and  " + toPersianSQL(" noe_estekhdam like N'%" + Trim(TextBoxX4.Text).Replace("'", "''") + "%' ")
        Else
            s2 = ""
        End If
        dg_show_estekhdam()

    End Sub

    ''' <summary>
    ''' The purge of incomplete details runs before the unsaved-work checks, so its deletes stay
    ''' even when a later check cancels the close.
    ''' </summary>
    Private Sub Form_Av_Marefi_taahodat_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim dt As New DataTable
        ' This checks detail rows of every obligation of the current codes, not just the open
        ' one. A '0' year or month counts as having no details.
        dt = objDbfunctions.FunQry("select name_taahodat ,code_estekhdam from p_av_taahodat_khososiat where (sale_sodor='0' or mahe_sodor='0') and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "' ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Dim s As String = ""
            Dim c As Integer = 0
            ' Builds one message listing each obligation and employment type pair, joined by " _
            ' ".
            For c = 0 To dt.Rows.Count - 1
                If s = "" Then
                    s = dt.Rows(c)(0).ToString.Trim + " ، نوع استخدام " + dt.Rows(c)(1).ToString.Trim
                Else
                    s = s + " _ " + dt.Rows(c)(0).ToString.Trim + " ، نوع استخدام " + dt.Rows(c)(1).ToString.Trim
                End If
            Next
            If s <> "" Then
                ' Answering No cancels the close and keeps the rows; any other answer lets both
                ' deletes run.
                If ShowMessage(1, "برای  تعهدات _ " + s + " خصوصیات ثبت نشده است آیا می خواهید خذف شوند ؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then e.Cancel = True : Exit Sub
            End If
            ' Calculation rows are matched on a name/code/employment key. Its middle part is
            ' code_khososiat here and code_makhfi in the detail table; for example, name A, code 3
            ' and type 2 give "A/3/2". This must run before the detail rows are deleted, because
            ' the subquery reads them.
            objDbfunctions.FunQry("delete from p_avtaahodat_mohasebat where (name_taahodat+'/'+ cast(code_khososiat as nvarchar(50))+ '/'+ cast(code_estekhdam as nvarchar(50))) in(select  (name_taahodat+'/'+ cast(code_makhfi as nvarchar(50))+ '/'+ cast(code_estekhdam as nvarchar(50)))  from p_av_taahodat_khososiat where (sale_sodor='0' or mahe_sodor='0') and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "' and  p_avtaahodat_mohasebat.name_taahodat=name_taahodat and p_avtaahodat_mohasebat.code_estekhdam=code_estekhdam) and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "' ", DataType.DataTable)
            objDbfunctions.FunQry("delete from p_av_taahodat_khososiat where (sale_sodor='0' or mahe_sodor='0') and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "' ", DataType.DataTable)
        End If
        ' An empty Tag means no obligation is open, so the unsaved checks and the flag update are
        ' skipped.
        If Trim(TextBox2.Tag) = "" Then
            Exit Sub
        End If
        Select Case TabControl2.SelectedTab.Name
            Case "TabItem1"
                ' On the first tab, an enabled Save button is taken as a sign of unsaved entries.
                If SaveToolStripButton.Enabled And Trim(TextBox2.Tag) <> "" Then
                    ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    e.Cancel = True : Exit Sub
                End If

                Me.dt = objDbfunctions.FunQry("select name_taahodat from p_av_moarefi_taahodat where name_taahodat=N'" + Trim(TextBox2.Tag).Replace("'", "''") + "'  " & _
                                           "   and code_a='" + code_a + "' " & _
                                           " and code_sh='" + code_sh + "' " & _
                                           "and code_b='" + code_b + "' " & _
                                           "and code_da='" + code_da + "' " & _
                                           "and code_dy='" + code_dy + "'    ", DataType.DataTable)
                ' With no stored obligation under the Tag name, the handler stops here.
                If Me.dt.Rows.Count < 1 Then Exit Sub
            Case "TabItem2"
                If SaveToolStripButton.Enabled Then
                    ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    e.Cancel = True : Exit Sub
                End If
            Case "TabItem3"
                ' On the third tab, a disabled TextboxX_chekadAll1 is the sign of unsaved entries.
                If Not TextboxX_chekadAll1.Enabled Then
                    ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    e.Cancel = True : Exit Sub
                End If
        End Select

        ' Once the checks pass on any tab but the first, the saved row (sabt='1') of the open
        ' obligation gets its flag set back to '0'.
        If TabControl2.SelectedTab.Name <> "TabItem1" Then
            objDbfunctions.FunQry("update p_av_moarefi_taahodat set flag='0' where name_taahodat=N'" + Trim(TextBox2.Tag).Replace("'", "''") + "'  " & _
                                            "   and code_a='" + code_a + "' " & _
                                            " and code_sh='" + code_sh + "' " & _
                                            "and code_b='" + code_b + "' " & _
                                            "and code_da='" + code_da + "' " & _
                                            "and code_dy='" + code_dy + "'   and sabt = '1'", DataType.DataTable)
        End If
    End Sub


    Private Sub Form_Av_Marefi_taahodat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes through Close, so the FormClosing purge and checks still run.
        If e.KeyCode = Keys.Escape Then
            e.Handled = True
            Me.Close()
        Else
            ' Delete or Backspace while ComboBox3 has focus clears its selection.
            If ComboBox3.Focused And (e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back) Then
                ComboBox3.SelectedItem = Nothing
            End If
            If e.KeyCode = Keys.F10 Then e.Handled = True
            ' F2 needs the New button to be both visible and enabled.
            If e.KeyCode = Keys.F2 And NewToolStripButton.Visible Then
                If Not NewToolStripButton.Enabled Then Exit Sub
                reset_kol()

            End If

            ' F4, F8 and F5 check only that the button is visible, not that it is enabled.
            If e.KeyCode = Keys.F4 And SaveToolStripButton.Visible Then sabt_kol()
            If e.KeyCode = Keys.F8 And editToolStripButton.Visible Then edit_kol()
            If e.KeyCode = Keys.F5 And deleteToolStripButton.Visible Then delete_kol()
        End If

    End Sub
End Class
