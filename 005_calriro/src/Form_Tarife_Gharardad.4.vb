' Supports a contract form: contracts (Gharadad) and their statements (Gharadad_sorat) can be
' started fresh, deleted, or have a posted statement reverted, and the current grid row is loaded
' into locked text boxes. Every query here is filtered by set_data.id_salmali and the five
' set_data code fields, so the same scope must be set before any of these methods run. Selecting a
' row in DataGridView1 fills cod and TextboxX1, which del relies on. Selecting a row in GridEX1
' fills TextBoxX19 and TextBoxX20, which b_sabt1 uses as the statement key. Option Compare Text
' makes string comparisons in this file, such as the tab-name checks, case-insensitive.
Option Compare Text
Imports System.Math
Imports System.Data.SqlClient
Partial Public Class Form_Tarife_Gharardad
    Inherits System.Windows.Forms.Form


#Region "b_sabt1"
    ''' <summary>
    ''' Reverts a posted statement to unposted, but only while no sanad row of noe '1' or '2' exists
    ''' in the current scope. The statement key comes from TextBoxX19 (id) and TextBoxX20 (r)
    ''' through Val, so "12a" becomes 12 and an empty box becomes 0. If no posted statement matches,
    ''' the method ends silently with nothing changed.
    ''' </summary>
    Private Sub b_sabt1()
        Dim dt1 As New DataTable
        Dim dt11 As New DataTable
        With objDbfunctions
            ' Any single matching row ends the method before the statement lookup, so no update is
            ' possible once such a row exists.
            dt1 = .FunQry("select  * from  sanad where  (noe='1' or noe='2')  AND salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            If dt1.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' Concatenating True into the SQL yields the text 'True', so the sabt column is
            ' matched on the text form of the Boolean. The update below writes CStr(False), which
            ' is "False", keeping the same representation.
            dt11 = .FunQry("SELECT r  FROM Gharadad_sorat where   id = '" & Val(TextBoxX19.Text) & "' and r = '" & Val(TextBoxX20.Text) & "' and sabt = '" & True & "' and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)

            If dt11.Rows.Count > 0 Then
                ' Any answer other than Yes ends the method before anything is written.
                If Pmsgbox.ShowMessage(1, "آیا می خواهید صورت وضعیت فوق  برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                End If
                Dim cmd1 As New SqlCommand
                ' The command reuses the shared set_data.con and does not open it. If the
                ' connection is not open, ExecuteNonQuery throws and the catch below reports it.
                cmd1.Connection = Fensaro.set_data.con

                cmd1.CommandText = " update Gharadad_sorat set sabt=@sabt where  id = @id and r = @r and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                cmd1.Parameters.AddWithValue("@sabt", CStr(False))
                ' Val then CStr normalises the text, for example "007" becomes 7 and then "7", so
                ' the update targets the same row the lookup above matched.
                cmd1.Parameters.AddWithValue("@id", CStr(Val(TextBoxX19.Text)))
                cmd1.Parameters.AddWithValue("@r", CStr(Val(TextBoxX20.Text)))
                cmd1.Parameters.AddWithValue("@salmali", CStr(set_data.id_salmali))
                cmd1.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmd1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmd1.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmd1.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmd1.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                Try
                    cmd1.ExecuteNonQuery()
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    ' Returning here leaves the boxes locked, so the screen does not offer editing
                    ' for a statement whose flag was not changed.
                    Exit Sub
                End Try
                ' These are the same sixteen boxes that GridEX1_CurrentCellChanged disables.
                ' Moving to another row in GridEX1 locks them again.
                TextboxX101.Enabled = True
                TextboxX102.Enabled = True
                TextboxX103.Enabled = True
                TextboxX104.Enabled = True
                TextboxX105.Enabled = True
                TextboxX106.Enabled = True
                TextboxX107.Enabled = True
                TextboxX108.Enabled = True
                TextboxX109.Enabled = True
                TextboxX110.Enabled = True
                TextboxX111.Enabled = True
                TextboxX112.Enabled = True
                TextboxX113.Enabled = True
                TextboxX114.Enabled = True
                TextboxX115.Enabled = True
                TextboxX116.Enabled = True
            End If


        End With
    End Sub
#End Region

#Region "ne"
    ''' <summary>
    ''' Prepares the contract tab for a new entry: cod takes the value of max_code(), every contract
    ''' box is cleared and enabled, and focus goes to TextboxX1. TNamePamankar is cleared but kept
    ''' disabled, unlike TIdPamankar.
    ''' </summary>
    Sub ne()
        cod.Text = max_code()
        TextboxX1.Clear() : TextboxX2.Clear() : TextBoxX3.Clear() : TextboxX4.Clear() : TextboxX5.Clear() : TextboxX6.Clear() : TextboxX7.Clear() : TextboxX8.Clear() : TextboxX9.Clear() : TextboxX10.Clear() : TextboxX11.Clear() : TextboxX12.Clear() : TextboxX13.Clear() : TextboxX14.Clear()
        TextboxX15.Clear() : TextboxX16.Clear() : TextboxX17.Clear() : TextboxX18.Clear() : TIdPamankar.Clear() : TNamePamankar.Clear()
        TextboxX1.Enabled = True : TextboxX2.Enabled = True : TextBoxX3.Enabled = True : TextboxX4.Enabled = True : TextboxX5.Enabled = True : TextboxX6.Enabled = True : TextboxX7.Enabled = True : TextboxX8.Enabled = True : TextboxX9.Enabled = True : TextboxX10.Enabled = True
        TextboxX11.Enabled = True : TextboxX12.Enabled = True : TextboxX13.Enabled = True : TextboxX14.Enabled = True
        TextboxX15.Enabled = True : TextboxX16.Enabled = True : TextboxX17.Enabled = True : TextboxX18.Enabled = True : TIdPamankar.Enabled = True : TNamePamankar.Enabled = False
        TextboxX1.Focus()

        ' Reset after the boxes are prepared, so any code that reads sabt_mode sees False for the
        ' fresh entry.
        sabt_mode = False
    End Sub
#End Region

#Region "Newbutton"
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ' Runs only for the two named tabs; any other selected tab does nothing.
        If TabControl1.SelectedTab.Name = "TabItem2" Then ne()
        If TabControl1.SelectedTab.Name = "TabItem4" Then ne1()
    End Sub

#End Region

#Region "Cancel Button"
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
#End Region

#Region "del"
    ''' <summary>
    ''' Deletes a contract in three guarded steps. First, TextboxX1 must not be blank. Second, a
    ''' Gharadad row with shomareh_G equal to Val(TextboxX1) must exist. Third, no Gharadad_sorat
    ''' row may have id equal to Val(cod). The delete itself matches on id = Val(cod), so cod and
    ''' TextboxX1 must describe the same contract, as DataGridView1_CurrentCellChanged sets them
    ''' together.
    ''' </summary>
    Private Sub del()
        Dim dt1 As New DataTable
        Dim dt2 As New DataTable

        ' Trim makes a whitespace-only entry count as empty.
        If Trim(TextboxX1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا قرارداد مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX1.Focus()
            Exit Sub
        End If

        With objDbfunctions
            dt1 = .FunQry(" select * from Gharadad where salmali=" & set_data.id_salmali.ToString & "  and shomareh_G =" & Val(TextboxX1.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            If dt1.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "قرارداد مورد نظر موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            ' Statements are tied to a contract through Gharadad_sorat.id matching the contract id
            ' held in cod. Any such row blocks deletion.
            dt2 = .FunQry(" select * from Gharadad_sorat where salmali=" & set_data.id_salmali.ToString & "  and id =" & Val(cod.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "برای قرارداد " & TextboxX1.Text & " صورت وضعیت ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX1.Focus()
                Exit Sub
            End If

            If Pmsgbox.ShowMessage(1, "آیا می خواهید قرارداد فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                ' The delete goes through FunQry, and its returned table is ignored.
                .FunQry(" delete  from Gharadad where salmali=" & set_data.id_salmali.ToString & "  and id =" & Val(cod.Text) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

            End If
            ' The grid is refreshed whether the user confirmed or declined the delete.
            db_show()
        End With
    End Sub
#End Region

#Region "delbutton"
    ''' <summary>
    ''' Same tab-name dispatch as the New button, this time routing to del or del1.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If TabControl1.SelectedTab.Name = "TabItem2" Then del()
        If TabControl1.SelectedTab.Name = "TabItem4" Then del1()
    End Sub
#End Region

#Region "DataGridView1_CurrentCellChanged"
    ''' <summary>
    ''' Copies the current DataGridView1 row into the contract boxes and then disables them, so a
    ''' displayed contract stays read-only until ne re-enables them. The cell indices depend on the
    ''' grid's column order: TextboxX18 reads cell 31, TIdPamankar cell 30, TNamePamankar cell 1,
    ''' and cod cell 29. If CurrentRow is Nothing or a cell value is Nothing, ToString throws. The
    ''' empty catch then skips the remaining assignments and the disabling.
    ''' </summary>
    Private Sub DataGridView1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.CurrentCellChanged
        Try
            TextboxX1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            TextboxX2.Text = Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)
            TextBoxX3.Text = Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString)
            TextboxX4.Text = Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString)
            TextboxX5.Text = Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString)
            TextboxX6.Text = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
            TextboxX7.Text = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
            TextboxX8.Text = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
            TextboxX9.Text = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
            TextboxX10.Text = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)
            TextboxX11.Text = Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString)
            TextboxX12.Text = Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString)
            TextboxX13.Text = Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString)
            TextboxX14.Text = Trim(DataGridView1.CurrentRow.Cells(14).Value.ToString)
            TextboxX15.Text = Trim(DataGridView1.CurrentRow.Cells(15).Value.ToString)
            TextboxX16.Text = Trim(DataGridView1.CurrentRow.Cells(16).Value.ToString)
            TextboxX17.Text = Trim(DataGridView1.CurrentRow.Cells(17).Value.ToString)
            TextboxX18.Text = Trim(DataGridView1.CurrentRow.Cells(31).Value.ToString)
            TIdPamankar.Text = Trim(DataGridView1.CurrentRow.Cells(30).Value.ToString)
            TNamePamankar.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
            cod.Text = Trim(DataGridView1.CurrentRow.Cells(29).Value.ToString)

            ' Locking every box matters because del and the key handlers act on whatever these
            ' boxes currently contain.
            TextboxX1.Enabled = False
            TextboxX2.Enabled = False
            TextBoxX3.Enabled = False
            TextboxX4.Enabled = False
            TextboxX5.Enabled = False
            TextboxX6.Enabled = False
            TextboxX7.Enabled = False
            TextboxX8.Enabled = False
            TextboxX9.Enabled = False
            TextboxX10.Enabled = False
            TextboxX11.Enabled = False
            TextboxX12.Enabled = False
            TextboxX13.Enabled = False
            TextboxX14.Enabled = False
            TextboxX15.Enabled = False
            TextboxX16.Enabled = False
            TextboxX17.Enabled = False
            TextboxX18.Enabled = False
            TIdPamankar.Enabled = False
            TNamePamankar.Enabled = False
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "GridEX1_CurrentCellChanged"
    ''' <summary>
    ''' Copies the current GridEX1 row into the statement boxes and locks them. The mapping is not
    ''' in order: for example, cell 3 goes to TextboxX105 and cell 5 goes to TextboxX104. Errors are
    ''' swallowed in the same way as in the DataGridView1 handler.
    ''' </summary>
    Private Sub GridEX1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridEX1.CurrentCellChanged
        Try
            TextboxX101.Text = Trim(GridEX1.CurrentRow.Cells(0).Value.ToString)
            TextboxX102.Text = Trim(GridEX1.CurrentRow.Cells(1).Value.ToString)
            TextboxX103.Text = Trim(GridEX1.CurrentRow.Cells(2).Value.ToString)
            TextboxX105.Text = Trim(GridEX1.CurrentRow.Cells(3).Value.ToString)
            TextboxX106.Text = Trim(GridEX1.CurrentRow.Cells(4).Value.ToString)
            TextboxX104.Text = Trim(GridEX1.CurrentRow.Cells(5).Value.ToString)
            TextboxX113.Text = Trim(GridEX1.CurrentRow.Cells(6).Value.ToString)
            TextboxX109.Text = Trim(GridEX1.CurrentRow.Cells(7).Value.ToString)
            TextboxX108.Text = Trim(GridEX1.CurrentRow.Cells(8).Value.ToString)
            TextboxX111.Text = Trim(GridEX1.CurrentRow.Cells(9).Value.ToString)
            TextboxX107.Text = Trim(GridEX1.CurrentRow.Cells(10).Value.ToString)
            TextboxX110.Text = Trim(GridEX1.CurrentRow.Cells(11).Value.ToString)
            TextboxX114.Text = Trim(GridEX1.CurrentRow.Cells(12).Value.ToString)
            TextboxX112.Text = Trim(GridEX1.CurrentRow.Cells(13).Value.ToString)
            TextboxX115.Text = Trim(GridEX1.CurrentRow.Cells(14).Value.ToString)
            TextboxX116.Text = Trim(GridEX1.CurrentRow.Cells(15).Value.ToString)
            ' Cells 16 and 17 supply the id and r values that b_sabt1 reads to find the statement
            ' to revert.
            TextBoxX19.Text = Trim(GridEX1.CurrentRow.Cells(16).Value.ToString)
            TextBoxX20.Text = Trim(GridEX1.CurrentRow.Cells(17).Value.ToString)

            TextboxX101.Enabled = False
            TextboxX102.Enabled = False
            TextboxX103.Enabled = False
            TextboxX104.Enabled = False
            TextboxX105.Enabled = False
            TextboxX106.Enabled = False
            TextboxX107.Enabled = False
            TextboxX108.Enabled = False
            TextboxX109.Enabled = False
            TextboxX110.Enabled = False
            TextboxX111.Enabled = False
            TextboxX112.Enabled = False
            TextboxX113.Enabled = False
            TextboxX114.Enabled = False
            TextboxX115.Enabled = False
            TextboxX116.Enabled = False

        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "TextBoxX1_KeyDown_1"
    ''' <summary>
    ''' Enter and the Left arrow both move forward. Together with Up moving back in the handlers
    ''' below, this gives the entry order TextboxX1, TextboxX2, TIdPamankar, TextBoxX3, TextboxX4,
    ''' TextboxX5, TextboxX6.
    ''' </summary>
    Private Sub TextBoxX1_KeyDown_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            TextboxX2.Focus()
        End If
    End Sub
#End Region

#Region "TextBoxX2_KeyDown_1"
    Private Sub TextBoxX2_KeyDown_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX2.KeyDown
        If e.KeyCode = Keys.Up Then
            TextboxX1.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            ' Forward from TextboxX2 goes to TIdPamankar rather than TextBoxX3. TextBoxX3's Up key
            ' returns to TIdPamankar in turn.
            TIdPamankar.Focus()
        End If

    End Sub
#End Region

#Region "TextBoxX3_KeyDown_1"
    Private Sub TextBoxX3_KeyDown_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX3.KeyDown
        ' Moving back with Up skips the date check, so only forward moves are validated.
        If e.KeyCode = Keys.Up Then
            TIdPamankar.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            ' The text is trimmed, passed through SFrm_salmali.ShamsiToMiladi, and the result must
            ' pass IsDate. On failure an error is shown and focus stays here, so the user cannot
            ' advance past an invalid date with Enter or Left.
            If IsDate(SFrm_salmali.ShamsiToMiladi(Trim(TextBoxX3.Text))) = False Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX3.Focus()
                Exit Sub
            End If
            TextboxX4.Focus()
        End If
    End Sub
#End Region

#Region "TextBoxX4_KeyDown_1"
    Private Sub TextBoxX4_KeyDown_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX4.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBoxX3.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            ' Same forward-only date check as TextBoxX3, applied to TextboxX4 before moving to
            ' TextboxX5.
            If IsDate(SFrm_salmali.ShamsiToMiladi(Trim(TextboxX4.Text))) = False Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX4.Focus()
                Exit Sub
            End If
            TextboxX5.Focus()
        End If
    End Sub
#End Region

#Region "TextBoxX5_KeyDown_1"
    Private Sub TextBoxX5_KeyDown_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX5.KeyDown
        If e.KeyCode = Keys.Up Then
            TextboxX4.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            ' Same date check for TextboxX5. Only after it passes does focus reach TextboxX6.
            If IsDate(SFrm_salmali.ShamsiToMiladi(Trim(TextboxX5.Text))) = False Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX5.Focus()
                Exit Sub
            End If
            TextboxX6.Focus()
        End If
    End Sub
#End Region

End Class
