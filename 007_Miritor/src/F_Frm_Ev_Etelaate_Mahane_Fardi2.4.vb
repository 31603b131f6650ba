' Edits and stores one employee's monthly items for a chosen period, shown as rows of
' DataGridView1 and kept in the p_Ev_Etelaate_Mahane table. Key handlers move focus from t3 to c1
' to c2 and then t1, and changing c1 or c2 reloads the grid through dg_show. Entering a cell locks
' it when a stored row for the same keys already has sabt or flag set and edit_mode is off.
' Finishing an edit calls dg_end_edite, which writes row 1 and the edited row by insert-or-update
' and then calls set_sabt_edit. Every query filters on the same set_data codes and on t1, t3, the
' c1 month and t6, so these must be filled before the grid is edited.
Partial Public Class F_Frm_Ev_Etelaate_Mahane_Fardi2
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Saves the edited grid row i for the chosen employee, year, month and code. Row 1 is saved on
    ''' every call, whatever i is, when the grid has one, and then row i. When i is 1, the second
    ''' pass finds the row the first pass wrote and only updates it.
    ''' </summary>
    Private Sub dg_end_edite(ByVal i As Integer, Optional ByVal sabt_a As Boolean = False)
        ' Looks in FrmFlagShow for this form opened by a different user (CodeKarbar differs from
        ' the current one) for the same key values, limited to salmali '0' and the current
        ' set_data codes.
        Dim dt_sabt As New DataTable
        dt_sabt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and " & _
         "  CodeKarbar <>" & set_data.code_karbar & " and code =" & Val(t1.Text) & "/" & Val(t3.Text) & "/" & _
         Trim(c1.SelectedIndex + 1).ToString & "/" & Val(Trim(t6.Text)) & " and salmali='0' and code_a='" & set_data.code_a & "'  and " & _
         "code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", _
         ClsFunction.DataType.DataTable)

        ' Another user's record blocks the save unless edit_mode is on or sabt_a is passed. The
        ' message names that user from NameKarbar and the pending cell edit is discarded.
        If dt_sabt.Rows.Count > 0 And edit_mode = False And sabt_a = False Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt_sabt.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CancelEdit()
            Exit Sub
        End If

        ' sabt_s is True only when such a record exists and its first column is True. It only sets
        ' the sabt value of newly inserted rows, since the update branches never touch sabt.
        Dim sabt_s As Boolean = False
        If dt_sabt.Rows.Count > 0 Then
            If dt_sabt.Rows(0)(0) = True Then
                sabt_s = True
            End If
        End If

        ' Column 3 of row i is normalised before it is saved: non-numeric text becomes 0 and
        ' numeric text is reduced by Val, so "007" becomes 7.
        If Not IsNumeric(DataGridView1.Rows(i).Cells(3).Value) Then
            DataGridView1.Rows(i).Cells(3).Value = 0
        Else
            DataGridView1.Rows(i).Cells(3).Value = Val(DataGridView1.Rows(i).Cells(3).Value.ToString)
        End If

        Dim dt As New DataTable
        ' The row 1 pass is skipped when the grid has fewer than two rows or row 1 is the grid's
        ' empty new-row placeholder. In that case only row i is written.
        If DataGridView1.Rows.Count > 1 AndAlso Not DataGridView1.Rows(1).IsNewRow Then
        ' A stored row matches on employee, sal_jari, mah_jari (SelectedIndex + 1, so index 0 is
        ' month 1), code_p, the first character of noe and name. A noe of "k12" therefore matches
        ' any stored noe starting with "k".
        dt = Qry_Param("select code_estakhdam from p_Ev_Etelaate_Mahane  where code_estakhdam=" & Val(t1.Text) & " and code_a='" & set_data.code_a & "'  and " & _
         "code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p=@code_p and substring(noe,1,1)=@noe1 and " & _
         " name=@name  ", _
         New SqlClient.SqlParameter("@code_p", Trim(t6.Text)), _
         New SqlClient.SqlParameter("@noe1", Trim(Mid(DataGridView1.Rows(1).Cells(0).Value.ToString, 1, 1))), _
         New SqlClient.SqlParameter("@name", Trim(DataGridView1.Rows(1).Cells(2).Value.ToString)))

        Dim cods As New SqlClient.SqlCommand
        cods.Connection = ClsFunction.setcon()
        cods.CommandType = CommandType.Text

        ' With no match a full row is inserted with flag 0 and the form's olaviat and sh_hokm.
        ' With a match only magdar and moavage are updated, so noe, code_makhfi and sabt of an
        ' existing row keep their first values.
        If dt.Rows.Count < 1 Then
            cods.CommandText = "insert into p_Ev_Etelaate_Mahane (code_estakhdam, sal_jari, mah_jari, code_p, olaviat, sh_hokm, noe, name, code_makhfi, magdar, moavage,sabt,flag ,  code_a, code_sh, code_b, code_da, code_dy) values(@code_estakhdam, @sal_jari, @mah_jari, @code_p, @olaviat, @sh_hokm, @noe, @name, @code_makhfi, @magdar, @moavage,@sabt,@flag ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"

            cods.Parameters.AddWithValue("@code_estakhdam", Val(t1.Text))
            cods.Parameters.AddWithValue("@sal_jari", Val(t3.Text))
            cods.Parameters.AddWithValue("@mah_jari", Val(c1.SelectedIndex) + 1)
            cods.Parameters.AddWithValue("@code_p", Trim(t6.Text))
            cods.Parameters.AddWithValue("@olaviat", olaviat)
            cods.Parameters.AddWithValue("@sh_hokm", sh_hokm)
            cods.Parameters.AddWithValue("@noe", Trim(DataGridView1.Rows(1).Cells(0).Value.ToString))
            cods.Parameters.AddWithValue("@name", Trim(DataGridView1.Rows(1).Cells(2).Value.ToString))
            cods.Parameters.AddWithValue("@code_makhfi", Val(DataGridView1.Rows(1).Cells(5).Value.ToString))
            If sabt_s Then
                cods.Parameters.AddWithValue("@sabt", 1)
            Else
                cods.Parameters.AddWithValue("@sabt", 0)
            End If
            cods.Parameters.AddWithValue("@flag", 0)

            cods.Parameters.AddWithValue("@code_a", set_data.code_a)
            cods.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cods.Parameters.AddWithValue("@code_b", set_data.code_b)
            cods.Parameters.AddWithValue("@code_da", set_data.code_da)
            cods.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        Else
            cods.CommandText = "update  p_Ev_Etelaate_Mahane set  magdar=@magdar,moavage=@moavage where code_estakhdam=" & Val(t1.Text) & " and code_a='" & set_data.code_a & "'  and " & _
         "code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p=@w_code_p and substring(noe,1,1)=@w_noe and " & _
         " name=@w_name "
            cods.Parameters.AddWithValue("@w_code_p", Trim(t6.Text))
            cods.Parameters.AddWithValue("@w_noe", Trim(Mid(DataGridView1.Rows(1).Cells(0).Value.ToString, 1, 1)))
            cods.Parameters.AddWithValue("@w_name", Trim(DataGridView1.Rows(1).Cells(2).Value.ToString))
        End If
        ' These two parameters are added after the branch because both the insert and the update
        ' text use them. Val turns row 1's cells into numbers here.
        cods.Parameters.AddWithValue("@magdar", Val(DataGridView1.Rows(1).Cells(3).Value.ToString))
        cods.Parameters.AddWithValue("@moavage", Val(DataGridView1.Rows(1).Cells(4).Value.ToString))
        ' Errors from the write are swallowed, so a failed save shows no message and the method
        ' goes on to row i.
        Try
            cods.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        End If

        ' Same lookup for row i. When i is 1 this finds the row the pass above just inserted and
        ' turns into an update.
        Dim dt2 As New DataTable
        dt2 = Qry_Param("select code_estakhdam from p_Ev_Etelaate_Mahane  where code_estakhdam=" & Val(t1.Text) & " and code_a='" & set_data.code_a & "'  and " & _
         "code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p=@code_p and substring(noe,1,1)=@noe1 and " & _
         " name=@name  ", _
         New SqlClient.SqlParameter("@code_p", Trim(t6.Text)), _
         New SqlClient.SqlParameter("@noe1", Trim(Mid(DataGridView1.Rows(i).Cells(0).Value.ToString, 1, 1))), _
         New SqlClient.SqlParameter("@name", Trim(DataGridView1.Rows(i).Cells(2).Value.ToString)))

        Dim cod As New SqlClient.SqlCommand
        cod.Connection = ClsFunction.setcon()
        cod.CommandType = CommandType.Text

        If dt2.Rows.Count < 1 Then
            cod.CommandText = "insert into p_Ev_Etelaate_Mahane (code_estakhdam, sal_jari, mah_jari, code_p, olaviat, sh_hokm, noe, name, code_makhfi, magdar, moavage,sabt,flag ,  code_a, code_sh, code_b, code_da, code_dy) values(@code_estakhdam, @sal_jari, @mah_jari, @code_p, @olaviat, @sh_hokm, @noe, @name, @code_makhfi, @magdar, @moavage,@sabt,@flag,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"

            cod.Parameters.AddWithValue("@code_estakhdam", Val(t1.Text))
            cod.Parameters.AddWithValue("@sal_jari", Val(t3.Text))
            cod.Parameters.AddWithValue("@mah_jari", Val(c1.SelectedIndex) + 1)
            cod.Parameters.AddWithValue("@code_p", Trim(t6.Text))
            cod.Parameters.AddWithValue("@olaviat", olaviat)
            cod.Parameters.AddWithValue("@sh_hokm", sh_hokm)
            cod.Parameters.AddWithValue("@noe", Trim(DataGridView1.Rows(i).Cells(0).Value.ToString))
            cod.Parameters.AddWithValue("@name", Trim(DataGridView1.Rows(i).Cells(2).Value.ToString))
            cod.Parameters.AddWithValue("@code_makhfi", Val(DataGridView1.Rows(i).Cells(5).Value.ToString))
            If sabt_s Then
                cod.Parameters.AddWithValue("@sabt", 1)
            Else
                cod.Parameters.AddWithValue("@sabt", 0)
            End If
            cod.Parameters.AddWithValue("@flag", 0)
            cod.Parameters.AddWithValue("@code_a", set_data.code_a)
            cod.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cod.Parameters.AddWithValue("@code_b", set_data.code_b)
            cod.Parameters.AddWithValue("@code_da", set_data.code_da)
            cod.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        Else

            cod.CommandText = "update  p_Ev_Etelaate_Mahane set  magdar=@magdar,moavage=@moavage where code_estakhdam=" & Val(t1.Text) & " and code_a='" & set_data.code_a & "'  and " & _
        "code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p=@w_code_p and substring(noe,1,1)=@w_noe and " & _
        " name=@w_name "
            cod.Parameters.AddWithValue("@w_code_p", Trim(t6.Text))
            cod.Parameters.AddWithValue("@w_noe", Trim(Mid(DataGridView1.Rows(i).Cells(0).Value.ToString, 1, 1)))
            cod.Parameters.AddWithValue("@w_name", Trim(DataGridView1.Rows(i).Cells(2).Value.ToString))
        End If
        cod.Parameters.AddWithValue("@magdar", Val(DataGridView1.Rows(i).Cells(3).Value.ToString))
        cod.Parameters.AddWithValue("@moavage", Val(DataGridView1.Rows(i).Cells(4).Value.ToString))

        Try
            cod.ExecuteNonQuery()
        Catch ex As Exception

        End Try


        ' Keeps column 3 of the row whose name equals this literal in magdar_pay_alalhasab, as
        ' trimmed text rather than a number.
        If Trim(DataGridView1.Rows(i).Cells(2).Value.ToString) = "علی الحساب" Then
            magdar_pay_alalhasab = Trim(DataGridView1.Rows(i).Cells(3).Value.ToString)
        End If

        ' Runs only after both write attempts, whether or not they succeeded.
        set_sabt_edit()

    End Sub
    ''' <summary>
    ''' Runs a parameterised query on a connection from ClsFunction.setcon and returns the rows in a
    ''' new DataTable. SqlDataAdapter.Fill opens a closed connection and closes it again. A
    ''' SqlParameter can belong to only one command, so callers pass new parameter objects on every
    ''' call.
    ''' </summary>
    Private Function Qry_Param(ByVal sql As String, ByVal ParamArray prms() As SqlClient.SqlParameter) As DataTable
        Dim cmd As New SqlClient.SqlCommand(sql, ClsFunction.setcon())
        cmd.CommandType = CommandType.Text
        cmd.Parameters.AddRange(prms)
        Dim tb As New DataTable
        Dim da As New SqlClient.SqlDataAdapter(cmd)
        da.Fill(tb)
        Return tb
    End Function
    ''' <summary>
    ''' Sets ediet_aval to True before saving the current cell's row, so the flag is already set
    ''' while dg_end_edite and set_sabt_edit run.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        Dim cc2 As Integer
        ediet_aval = True
        dg_end_edite(DataGridView1.CurrentCell.RowIndex)
        cc2 = DataGridView1.CurrentCell.RowIndex
    End Sub

    ''' <summary>
    ''' KeyPress filter for grid cells. It lets through Enter (13), Backspace (8) and digits, and
    ''' marks any other key as handled so it is never typed.
    ''' </summary>
    Private Sub validatecell(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Dim namotabar As Integer

        If Not (Asc(e.KeyChar) = 13 OrElse Asc(e.KeyChar) = 8 OrElse IsNumeric(e.KeyChar)) Then
            namotabar = 1
        Else
            namotabar = 0
        End If
        If namotabar <> 0 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Handling this event replaces the grid's default error dialog. CancelEdit drops the value
    ''' that could not be stored, and any failure of CancelEdit is ignored.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            DataGridView1.CancelEdit()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The grid reuses its editing control between cells, so the filter is removed before it is
    ''' added to keep it attached at most once. Cells in column 0 get no filter at all.
    ''' </summary>
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        If DataGridView1.CurrentCell.ColumnIndex > 0 Then
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            AddHandler e.Control.KeyPress, AddressOf validatecell
        Else
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
        End If

    End Sub
    ''' <summary>
    ''' A month change clears t6 and t7. The grid is reloaded only when test_tagvim returns True,
    ''' and errors from dg_show are ignored.
    ''' </summary>
    Private Sub c1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1.SelectedIndexChanged
        t6.Clear()
        t7.Clear()

        If Not test_tagvim() Then
            Exit Sub
        End If
        Try
            dg_show()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            ' Looks for any stored row of this employee, period and code_p that already has flag
            ' or sabt set to '1'.
            dt = Qry_Param("SELECT " & _
            "sabt,flag FROM p_Ev_Etelaate_Mahane where code_estakhdam=" & Val(t1.Text) & " and code_a='" & set_data.code_a & _
            "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & _
             "' and code_dy='" & set_data.code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & _
            " and code_p=@code_p and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & _
             "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & _
             "'   and (flag='1' or sabt='1') ", New SqlClient.SqlParameter("@code_p", Trim(t6.Text)))


            ' Such a row makes the entered cell read-only unless edit_mode is on. The method then
            ' leaves before the column rules below are applied.
            If dt.Rows.Count > 0 And edit_mode = False Then
                DataGridView1.CurrentCell.ReadOnly = True
                Exit Sub
            Else
                DataGridView1.CurrentCell.ReadOnly = False
            End If
            ' Columns 1, 2 and 4 are never editable here. Row 0 also locks columns 3 and 4, and
            ' column 3 on other rows is opened. Entering row 0, column 3 gives a read-only cell,
            ' while row 2, column 3 is editable.
            DataGridView1.Columns(1).ReadOnly = True
            DataGridView1.Columns(2).ReadOnly = True
            DataGridView1.Columns(4).ReadOnly = True


            If DataGridView1.CurrentCell.RowIndex = 0 And (DataGridView1.CurrentCell.ColumnIndex = 3 Or DataGridView1.CurrentCell.ColumnIndex = 4) Then
                DataGridView1.CurrentCell.ReadOnly = True
            ElseIf DataGridView1.CurrentCell.ColumnIndex = 3 Then
                DataGridView1.CurrentCell.ReadOnly = False
            End If

        Catch ex As Exception


        End Try

        Try
            ' The clipboard is emptied on each cell entry, leaving nothing to paste, because the
            ' KeyPress filter does not check pasted text.
            Clipboard.Clear()
        Catch ex As Exception

        End Try

        Try
            ' InStr is 1-based, so a result of 1 means column 0 starts with "k". Such rows allow 3
            ' characters in column 3 and all others allow 10.
            If InStr(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString), "k") = 1 Then
                CType(DataGridView1.Columns(3), DataGridViewTextBoxColumn).MaxInputLength = 3
            Else
                CType(DataGridView1.Columns(3), DataGridViewTextBoxColumn).MaxInputLength = 10
            End If

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Enter or Down checks t3. A value below 1300, such as Val("999") = 999, shows an error and
    ''' keeps focus on t3, and otherwise focus moves to c1.
    ''' </summary>
    Private Sub t3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Val(t3.Text) < 1300 Then
                Pmsgbox.ShowMessage(1, "لطفا سال جاری را صحیح وارد نمائید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t3.Focus()
                Exit Sub
            End If
            c1.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Right moves back to t3, and Enter or Left moves on to c2. e.Handled stops the combo box from
    ''' also changing its selection with these keys.
    ''' </summary>
    Private Sub c1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            t3.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            e.Handled = True
            c2.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as c1: Right moves back to c1, and Enter or Left moves on to t1.
    ''' </summary>
    Private Sub c2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c2.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            c1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            e.Handled = True
            t1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Reloads the grid, ignoring its errors. ButtonX5 is enabled only for indexes 0 and 4, and
    ''' even then only while EditToolStripButton is disabled.
    ''' </summary>
    Private Sub c2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles c2.SelectedIndexChanged
        Try
            dg_show()
        Catch ex As Exception

        End Try
        If c2.SelectedIndex = 0 Or c2.SelectedIndex = 4 Then
            ButtonX5.Enabled = Not EditToolStripButton.Enabled
        Else
            ButtonX5.Enabled = False
        End If


    End Sub


End Class
