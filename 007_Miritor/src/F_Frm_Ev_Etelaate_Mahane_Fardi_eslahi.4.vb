' Handles a per-employee monthly item grid backed by table p_Ev_Etelaate_Mahane, keyed by employee
' code (t1), year (t3), month (c1 index plus one) and code_p (t6). Before editing, at end of edit
' and on cell entry, the form checks whether any row for that key has flag or sabt set; unless
' edit_mode is True, such rows make the month read-only. A finished edit normalises the cell to a
' number, upserts grid row 1 and the current row, and may roll back a value that exceeds a limit.
' Changing the month revalidates the personnel entry and redraws the grid.
Imports Janus.Windows.GridEX
Imports System.Data.SqlClient
Partial Public Class F_Frm_Ev_Etelaate_Mahane_Fardi_eslahi
    Inherits System.Windows.Forms.Form

    Private Sub F_Frm_Ev_Etelaate_Mahane_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim altStyle As New DataGridViewCellStyle
        altStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = altStyle
        t1.Focus()
        ' Characters 1-4 of the tabdil result fill the year box and characters 6-7 give the month.
        ' One is subtracted because c1 index 0 means month 1 in every query, which adds 1 back;
        ' chars 6-7 of "03" give SelectedIndex 2.
        t3.Text = Mid(tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)
        c1.SelectedIndex = Val(Mid(tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)) - 1

        c2.SelectedIndex = 4
        reset()

    End Sub

    Private Sub DataGridView1_CellBeginEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        ' This is the lock query that also appears in dg_end_edite and CellEnter. A month counts
        ' as locked when any of its rows for this employee and code_p has flag='1' or sabt='1'.
        ' The result goes into the form-level dt.
        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_Ev_Etelaate_Mahane where code_estakhdam=" & Val(t1.Text) & _
                              " and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p='" & Replace(Trim(t6.Text), "'", "''") & "' and (flag='1' or sabt='1') " _
                              , ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 And edit_mode = False Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            reset()


        End If

    End Sub
    ''' <summary>
    ''' Saves grid row 1 first and then the current row, each by insert or update on the key
    ''' (code_estakhdam, sal_jari, mah_jari, code_p, noe, name). Row 1 is written on every edit,
    ''' even when another row was edited, when the grid has one.
    ''' </summary>
    Private Sub dg_end_edite()



        ' This local dt hides the form-level field, so the queries in this method leave the field
        ' set by CellBeginEdit and CellEnter unchanged.
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_Ev_Etelaate_Mahane where code_estakhdam=" & Val(t1.Text) & _
                              " and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p='" & Replace(Trim(t6.Text), "'", "''") & "' and (flag='1' or sabt='1') " _
                              , ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 And edit_mode = False Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ' The lock is checked again because another session may have set flag between the
            ' start and end of the edit. CancelEdit puts back the value the cell had before
            ' editing, and nothing is written.
            DataGridView1.CancelEdit()


        Else
            ' The edited cell is made numeric before any Val reads of columns 3 and 4 below. "abc"
            ' becomes 0, and "007" becomes 7.
            If Not IsNumeric(DataGridView1.CurrentCell.Value) Then

                DataGridView1.CurrentCell.Value = 0
            Else
                DataGridView1.CurrentCell.Value = Val(DataGridView1.CurrentCell.Value.ToString)

            End If

            ' Row 1 is written only when it exists; with a single row, Rows(1) would throw.
            If DataGridView1.Rows.Count > 1 Then
            dt = objDbfunctions.FunQry("select code_estakhdam from p_Ev_Etelaate_Mahane  where code_estakhdam=" & Val(t1.Text) & _
                                          " and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p=N'" & Replace(Trim(t6.Text), "'", "''") & _
                                          "' and noe=N'" & Replace(Trim(DataGridView1.Rows(1).Cells(0).Value.ToString), "'", "''") & "' and  name=N'" & Replace(Trim(DataGridView1.Rows(1).Cells(2).Value.ToString), "'", "''") & "'  ", ClsFunction.DataType.DataTable)
            Dim c As New SqlClient.SqlCommand
            c.Connection = setcon()
            c.CommandType = CommandType.Text
            ' If no row matches the full key, an insert runs with sabt 0 and flag 1. That flag
            ' makes the lock queries match, so sessions with edit_mode False see the month as
            ' locked from then on.
            If dt.Rows.Count < 1 Then

                c.CommandText = "insert into p_Ev_Etelaate_Mahane (code_estakhdam, sal_jari, mah_jari, code_p, olaviat, sh_hokm, noe, name, code_makhfi, magdar, moavage,sabt,flag) " & _
                                           "values(@code_estakhdam, @sal_jari, @mah_jari, @code_p, @olaviat, @sh_hokm, @noe, @name, @code_makhfi, @magdar, @moavage,@sabt,@flag)"
                c.Parameters.AddWithValue("@code_estakhdam", Val(t1.Text))
                c.Parameters.AddWithValue("@sal_jari", Val(t3.Text))
                c.Parameters.AddWithValue("@mah_jari", (Val(c1.SelectedIndex) + 1))
                c.Parameters.AddWithValue("@code_p", Trim(t6.Text))

                c.Parameters.AddWithValue("@olaviat", olaviat)
                c.Parameters.AddWithValue("@sh_hokm", sh_hokm)

                c.Parameters.AddWithValue("@noe", Trim(DataGridView1.Rows(1).Cells(0).Value.ToString))
                c.Parameters.AddWithValue("@name", Trim(DataGridView1.Rows(1).Cells(2).Value.ToString))
                c.Parameters.AddWithValue("@code_makhfi", Val(DataGridView1.Rows(1).Cells(5).Value.ToString))
                c.Parameters.AddWithValue("@sabt", 0)
                c.Parameters.AddWithValue("@flag", 1)


            Else


                ' The update changes only magdar and moavage. The key values are joined into the
                ' SQL text with single quotes doubled, and the N prefix keeps the Persian text
                ' Unicode.
                c.CommandText = "update  p_Ev_Etelaate_Mahane set " & _
                      " magdar=@magdar,moavage=@moavage where code_estakhdam=" & Val(t1.Text) & _
                     " and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p=N'" & Replace(Trim(t6.Text), "'", "''") & "' and noe=N'" & Replace(Trim(DataGridView1.Rows(1).Cells(0).Value.ToString), "'", "''") & "' and  name=N'" & Replace(Trim(DataGridView1.Rows(1).Cells(2).Value.ToString), "'", "''") & "' "
            End If
            ' These two parameters are added after the branch so that both the insert and the
            ' update statements receive them.
            c.Parameters.AddWithValue("@magdar", Val(DataGridView1.Rows(1).Cells(3).Value.ToString))
            c.Parameters.AddWithValue("@moavage", Val(DataGridView1.Rows(1).Cells(4).Value.ToString))
            ' Any database error is swallowed: no message appears and the grid keeps the edited
            ' value.
            Try
                c.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            End If

            ' The same upsert then runs for the current row. When the current row is row 1, the
            ' first pass has already written it, so this query finds it and the update path runs.
            dt = objDbfunctions.FunQry("select code_estakhdam from p_Ev_Etelaate_Mahane  where code_estakhdam=" & Val(t1.Text) & _
                                          " and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p=N'" & Replace(Trim(t6.Text), "'", "''") & _
                                          "' and noe=N'" & Replace(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' and  name=N'" & Replace(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString), "'", "''") & "'  ", ClsFunction.DataType.DataTable)
            Dim c0 As New SqlClient.SqlCommand
            c0.Connection = setcon()
            c0.CommandType = CommandType.Text
            If dt.Rows.Count < 1 Then

                c0.CommandText = "insert into p_Ev_Etelaate_Mahane (code_estakhdam, sal_jari, mah_jari, code_p, olaviat, sh_hokm, noe, name, code_makhfi, magdar, moavage,sabt,flag) " & _
                                           "values(@code_estakhdam, @sal_jari, @mah_jari, @code_p, @olaviat, @sh_hokm, @noe, @name, @code_makhfi, @magdar, @moavage,@sabt,@flag)"
                c0.Parameters.AddWithValue("@code_estakhdam", Val(t1.Text))
                c0.Parameters.AddWithValue("@sal_jari", Val(t3.Text))
                c0.Parameters.AddWithValue("@mah_jari", (Val(c1.SelectedIndex) + 1))
                c0.Parameters.AddWithValue("@code_p", Trim(t6.Text))

                c0.Parameters.AddWithValue("@olaviat", olaviat)
                c0.Parameters.AddWithValue("@sh_hokm", sh_hokm)

                c0.Parameters.AddWithValue("@noe", Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString))
                c0.Parameters.AddWithValue("@name", Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString))
                c0.Parameters.AddWithValue("@code_makhfi", Val(DataGridView1.CurrentRow.Cells(5).Value.ToString))
                c0.Parameters.AddWithValue("@sabt", 0)
                c0.Parameters.AddWithValue("@flag", 1)


            Else


                c0.CommandText = "update  p_Ev_Etelaate_Mahane set " & _
                      " magdar=@magdar,moavage=@moavage where code_estakhdam=" & Val(t1.Text) & _
                     " and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p=N'" & Replace(Trim(t6.Text), "'", "''") & "' and noe=N'" & Replace(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' and  name=N'" & Replace(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString), "'", "''") & "' "
            End If
            c0.Parameters.AddWithValue("@magdar", Val(DataGridView1.CurrentRow.Cells(3).Value.ToString))
            c0.Parameters.AddWithValue("@moavage", Val(DataGridView1.CurrentRow.Cells(4).Value.ToString))

            Try
                c0.ExecuteNonQuery()
            Catch ex As Exception

            End Try



            ' A limit check runs only when column 1 holds the literal below and
            ' p_av_karkard_khososiat has a matching code_makhfi row whose noe_karkard differs from
            ' the excluded literal.
            If Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) = "کارکرد" Then
                Dim dt10 = New DataTable
                dt10 = objDbfunctions.FunQry(" select noe_karkard FROM p_av_karkard_khososiat where code_makhfi = N'" & Val(DataGridView1.CurrentRow.Cells(5).Value.ToString) & "' and code_estekhdam = '" & Val(t1.Text) & "' and code_makhfi='" & Val(DataGridView1.CurrentRow.Cells(5).Value.ToString) & "' and noe_karkard<>N'مورد'", ClsFunction.DataType.DataTable)
                If dt10.Rows.Count > 0 Then
                    ' The value from hasab_karkad_moaser for this employee, code_p, code_makhfi,
                    ' year and month is compared with row 0 column 4. If it returns 25 and that
                    ' cell holds 22, the edit is rejected.
                    If G_Frm_M_gozaresh_Hogog_M0A.hasab_karkad_moaser(Val(t1.Text), Trim(t6.Text), Val(DataGridView1.CurrentRow.Cells(5).Value.ToString), Val(t3.Text), Val(c1.SelectedIndex + 1).ToString) > Val(DataGridView1.Rows(0).Cells(4).Value.ToString) Then


                        Pmsgbox.ShowMessage(1, "مقدار فوق از کارکرد موثر بیشتر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        DataGridView1.CancelEdit()

                        ' The grid cell is zeroed to match the moavage='0' written to the database
                        ' just below.
                        DataGridView1.CurrentRow.Cells(4).Value = 0

                        ' First zeroes this item's correction and clears its flag. The next
                        ' statement clears flag on every row of the month for this employee and
                        ' code_p, which releases the lock.
                        objDbfunctions.FunQry("update  p_Ev_Etelaate_Mahane set " & _
                              " moavage='0',flag='0' where code_estakhdam=" & Val(t1.Text) & _
                             " and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p=N'" & Replace(Trim(t6.Text), "'", "''") & "' and noe=N'" & Replace(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' and  name=N'" & Replace(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString), "'", "''") & "' ", ClsFunction.DataType.DataTable)

                        objDbfunctions.FunQry("update  p_Ev_Etelaate_Mahane set " & _
                            " flag='0' where code_estakhdam=" & Val(t1.Text) & _
                           " and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p=N'" & Replace(Trim(t6.Text), "'", "''") & "' ", ClsFunction.DataType.DataTable)
                        ' Leaving here skips the column-2 capture and set_sabt_edit, so a rejected
                        ' value is never marked as saved.
                        Exit Sub


                    End If
                End If
            End If

            If Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) = "علی الحساب" Then
                ' The trimmed text of column 4 is kept in magdar_pay_alalhasab; it is stored as
                ' text, not passed through Val.
                magdar_pay_alalhasab = Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString)

            End If
            ' set_sabt_edit is reached only on the success path, after both upserts have been
            ' attempted.
            set_sabt_edit()

        End If

    End Sub
    Private Sub DataGridView1_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' Every committed cell edit goes through dg_end_edite, so locking, saving and limit checks
        ' all happen there.
        dg_end_edite()


    End Sub
    ''' <summary>
    ''' This KeyPress filter is attached to the grid's editing control for columns after the first.
    ''' Setting Handled to True drops the key.
    ''' </summary>
    Private Sub validatecell(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        Dim namotabar As Int32

        ' Enter (&HD) and Backspace (&H8) pass through, and so do characters IsNumeric accepts,
        ' such as "5". A letter like "a" sets namotabar to 1 and is blocked.
        If (Asc(e.KeyChar) = &HD Or Asc(e.KeyChar) = &H8) Then
            namotabar = 0

        ElseIf (IsNumeric(e.KeyChar)) Then
            namotabar = 0

        Else
            namotabar = 1

        End If

        If (namotabar = 1) Then
            e.Handled = True
        End If
    End Sub
    Private Sub DataGridView1_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            DataGridView1.CancelEdit()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The grid reuses its editing control across cells, so the filter is removed before it is
    ''' added again; otherwise it would pile up one subscription per edit. Removing with a new
    ''' delegate works because delegates with the same target and method compare equal, and removing
    ''' one that is absent does nothing. Column 0 is left unfiltered.
    ''' </summary>
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        If Not (DataGridView1.CurrentCell.ColumnIndex > 0) Then
            RemoveHandler e.Control.KeyPress, New KeyPressEventHandler(AddressOf validatecell)

            RemoveHandler e.Control.KeyPress, New KeyPressEventHandler(AddressOf validatecell)

        Else
            RemoveHandler e.Control.KeyPress, New KeyPressEventHandler(AddressOf validatecell)

            RemoveHandler e.Control.KeyPress, New KeyPressEventHandler(AddressOf validatecell)

            AddHandler e.Control.KeyPress, New KeyPressEventHandler(AddressOf validatecell)


        End If
    End Sub
    Private Sub c1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1.SelectedIndexChanged
        ' When a code_p is entered, s_code_p is set to a code_p filter clause before
        ' personel_motabar_entakhbi runs for the new year and month. An empty dt_p afterwards
        ' means the person is rejected, and both boxes are cleared.
        If Trim(t6.Text) <> "" Then
            s_code_p = "  and  code_p= '" & Replace(Trim(t6.Text), "'", "''") & "' order by code_p DESC "

            Call personel_motabar_entakhbi(Val(t3.Text), c1.SelectedIndex + 1, Val(t1.Text))
            If dt_p.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "پرسنل فوق نامعتبر نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t6.Text = ""
                t7.Clear()
            End If
        End If
        ' When test_tagvim returns False the grid is not redrawn; otherwise errors from dg_show
        ' are swallowed.
        If test_tagvim() = False Then

            Exit Sub

        End If
        Try
            Call dg_show()
        Catch EX As Exception

        End Try



    End Sub



    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter

        Try
            dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_Ev_Etelaate_Mahane where code_estakhdam=" & Val(t1.Text) & _
                  " and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p='" & Replace(Trim(t6.Text), "'", "''") & "' and (flag='1' or sabt='1') " _
                                  , ClsFunction.DataType.DataTable)
            ' For a locked month, only the entered cell is made read-only and the handler returns
            ' at once. The clipboard clear and the length limit below are then skipped.
            If dt.Rows.Count > 0 And edit_mode = False Then
                DataGridView1.CurrentCell.ReadOnly = True
                Exit Sub
            Else

                DataGridView1.CurrentCell.ReadOnly = False
                DataGridView1.Columns(1).ReadOnly = True
                DataGridView1.Columns(2).ReadOnly = True
                DataGridView1.Columns(3).ReadOnly = True
                ' Columns 3 and 4 of rows 0 and 1 stay read-only; in any other row, column 4 is
                ' editable.
                If (DataGridView1.CurrentCell.RowIndex = 0 Or DataGridView1.CurrentCell.RowIndex = 1) And (DataGridView1.CurrentCell.ColumnIndex = 3 Or DataGridView1.CurrentCell.ColumnIndex = 4) Then


                    DataGridView1.CurrentCell.ReadOnly = True
                ElseIf DataGridView1.CurrentCell.ColumnIndex = 4 Then
                    DataGridView1.CurrentCell.ReadOnly = False
                End If

            End If
        Catch ex As Exception

        End Try

        Try
            ' The system clipboard is emptied each time a cell is entered, so earlier copied text
            ' cannot be pasted. A clipboard access failure is ignored.
            Clipboard.Clear()
        Catch ex As Exception

        End Try
        Try
            ' InStr returning 1 means column 0 starts with "k". Such rows limit column 4 input to
            ' 3 characters, for example "k12" allows at most 999, while other rows allow 10.
            If InStr(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString), "k") = 1 Then

                CType(DataGridView1.Columns(4), DataGridViewTextBoxColumn).MaxInputLength = 3


            Else
                CType(DataGridView1.Columns(4), DataGridViewTextBoxColumn).MaxInputLength = 10

            End If
        Catch ex As Exception

        End Try
    End Sub


End Class
