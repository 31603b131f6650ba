' Edits the per-item amounts and execution dates of one ruling, which is keyed by sh_hokm together
' with code_a, code_sh, code_b, code_da and code_dy, and writes each edit to p_Ev_Ahkam_Hogog.
' Load reads header values from p_Ev_Ahkam_Moshakhasat, then fills the grid through dg_show and
' calls set_sabt. Each cell edit flows from CellBeginEdit, which remembers the old date, to
' CellEndEdit, which validates and calls sabt_dg to update or insert the row and refresh the total
' in t4. The shared fields i and j carry a rejected cell's position from CellEndEdit to
' DataGridView1_KeyUp, which moves focus back to that cell.
Imports System.Drawing
Imports System.Data
Imports System.Data.SqlClient
Imports fensaro.modPublic
Imports Payroll.ClsFunction

Partial Public Class F_Frm_Ev_Ahkam_Hogog
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Form-level shortcuts: Escape closes the form, F4 calls sabt, F5 calls delete and F8 calls
    ''' edite; the key checks run one after another rather than as exclusive branches.
    ''' </summary>
    Private Sub F_Frm_Ev_Ahkam_Hogog_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F4 Then
            ' A False result from sabt only ends the handler early; no further work depends on its
            ' success here.
            If sabt() = False Then

                Exit Sub
            End If
        End If
        If e.KeyCode = Keys.F5 Then
            delete()
        End If
        If e.KeyCode = Keys.F8 Then
            edite()
        End If
    End Sub
    Private Sub Frm_Ev_Ahkam_Hogog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each header value is read with the same key filter, and a failed query falls back to a
        ' default: olaviat becomes 1, code_estekhdam becomes 0 and date_sodor becomes empty.
        Try
            olaviat = Val(objDbfunctions.FunQry("SELECT olaviat from p_Ev_Ahkam_Moshakhasat where sh_hokm =N'" & Replace(sh_hokm, "'", "''") & "'     " _
                                     & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.Int64).ToString)
        Catch ex As Exception
            olaviat = 1
        End Try

        Try
            code_estekhdam = Val(objDbfunctions.FunQry("SELECT code_estakhdam from p_Ev_Ahkam_Moshakhasat where sh_hokm =N'" & Replace(sh_hokm, "'", "''") & "'     " _
                                     & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.Int64).ToString)
        Catch ex As Exception
            code_estekhdam = 0
        End Try

        Try
            date_sodor = Trim(objDbfunctions.FunQry("SELECT date_sodor from p_Ev_Ahkam_Moshakhasat where sh_hokm =N'" & Replace(sh_hokm, "'", "''") & "'     " _
                                             & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.Int64).ToString())
        Catch ex As Exception
            date_sodor = ""
        End Try

        dg_show()
        Call set_sabt()
        Dim altRowStyle As New DataGridViewCellStyle
        altRowStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = altRowStyle

        ' A value of -1 in i and j means no cell is waiting to get focus back after a failed
        ' validation.
        i = -1
        j = -1
        ' Rows(0) throws when the grid has no rows; the exception is swallowed, so an empty grid
        ' just opens without a selected cell.
        Try
            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(1)
            DataGridView1.Focus()
        Catch x As Exception

        End Try

        ' ToolStripButton13 stays visible only when NoeMali is 3 and code_estakhdam is 1 at the
        ' same time.
        If Not (NoeMali = 3 And code_estakhdam = 1) Then

            ToolStripButton13.Visible = False
        End If
    End Sub
    Private Sub DataGridView1_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        Try
            ' Keeps the date text from before the edit so that CellEndEdit can write it back when
            ' it rejects the new value.
            date_ejra_aval = Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString())
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
    End Sub
    ''' <summary>
    ''' Column layout used here and in the insert: 0 name_mazaya, 1 mablag, 2 date_ejra, 3 olaviat,
    ''' 4 code_estekhdam, 5 code_makhfi.
    ''' </summary>
    Private Sub sabt_dg()

        Try
            ' A positive olaviat in Cells(3) marks a row that is already stored, so it is updated
            ' by person code, ruling key and item name. Otherwise a positive amount creates a new
            ' row whose olaviat comes from max_code.
            If Val(DataGridView1.CurrentRow.Cells(3).Value.ToString()) > 0 Then
                ' Thousands separators, both "," and the Arabic comma "،", are removed before Val,
                ' so "1,250,000" is stored as 1250000.
                If Not objDbfunctions.funNonQry("update p_Ev_Ahkam_Hogog set mablag='" _
                            & Val(DataGridView1.CurrentRow.Cells(1).Value.ToString().Replace(",", "").Replace("،", "")) & "',date_ejra='" _
                            & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString()).Replace("'", "''") & "'" _
                      & " where  code_p=N'" & Trim(t1.Text).Replace("'", "''") & "'      and  sh_hokm=N'" & Replace(sh_hokm, "'", "''") & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " _
                      & " and  name_mazaya=N'" & Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString()).Replace("'", "''") & "'") Then Throw New Exception(objDbfunctions.strerr)
            ElseIf Val(DataGridView1.CurrentRow.Cells(1).Value.ToString()) > 0 Then
                Dim max_olaviat As Integer = max_code()
                Dim cm As New SqlCommand
                cm.Connection = setcon()
                cm.CommandText = "insert into p_Ev_Ahkam_Hogog(code_p,sh_hokm,name_mazaya,mablag,date_ejra,olaviat,sabt,flag,code_estekhdam,code_makhfi    ,  code_a, code_sh, code_b, code_da, code_dy)values" _
                                     & "(@code_p,@sh_hokm,@name_mazaya,@mablag,@date_ejra,@olaviat,@sabt,@flag,@code_estekhdam,@code_makhfi     ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                cm.Parameters.AddWithValue("@code_p", Trim(t1.Text))
                cm.Parameters.AddWithValue("@sh_hokm", sh_hokm)
                cm.Parameters.AddWithValue("@name_mazaya", Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString()))
                cm.Parameters.AddWithValue("@mablag", Val(DataGridView1.CurrentRow.Cells(1).Value.ToString().Replace(",", "").Replace("،", "")))
                cm.Parameters.AddWithValue("@date_ejra", Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString()))
                cm.Parameters.AddWithValue("@olaviat", max_olaviat)
                cm.Parameters.AddWithValue("@sabt", 0)
                cm.Parameters.AddWithValue("@flag", 0)
                cm.Parameters.AddWithValue("@code_estekhdam", Val(DataGridView1.CurrentRow.Cells(4).Value.ToString()))
                cm.Parameters.AddWithValue("@code_makhfi", Val(DataGridView1.CurrentRow.Cells(5).Value.ToString()))
                cm.Parameters.AddWithValue("@code_a", code_a)
                cm.Parameters.AddWithValue("@code_sh", code_sh)
                cm.Parameters.AddWithValue("@code_b", code_b)
                cm.Parameters.AddWithValue("@code_da", code_da)
                cm.Parameters.AddWithValue("@code_dy", code_dy)
                ' After a successful insert, the new olaviat is written into Cells(3), so the next
                ' edit of this row takes the update path. If the insert throws for any reason, the
                ' same update as above is tried instead.
                Try
                    cm.ExecuteNonQuery()
                    DataGridView1.CurrentRow.Cells(3).Value = max_olaviat
                Catch ex As Exception
                    If Not objDbfunctions.funNonQry("update p_Ev_Ahkam_Hogog set mablag='" _
                             & Val(DataGridView1.CurrentRow.Cells(1).Value.ToString().Replace(",", "").Replace("،", "")) & "',date_ejra='" _
                             & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString()).Replace("'", "''") & "'" _
                       & " where  code_p=N'" & Trim(t1.Text).Replace("'", "''") & "'      and  sh_hokm=N'" & Replace(sh_hokm, "'", "''") & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " _
                       & " and  name_mazaya=N'" & Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString()).Replace("'", "''") & "'") Then Throw New Exception(objDbfunctions.strerr)

                End Try

            End If
        Catch ex As Exception
            ' Save errors only show a message; the total below is still recomputed.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
        Try

            ' t4 shows the sum of mablag over every stored item for this person and ruling; if the
            ' query throws, it shows 0.
            t4.Text = objDbfunctions.FunQry("select sum(mablag) from p_Ev_Ahkam_Hogog  where  code_p=N'" & Trim(t1.Text).Replace("'", "''") & "'      and  sh_hokm=N'" & Replace(sh_hokm, "'", "''") & "'     " _
                   & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", DataType.Int32)
        Catch ex As Exception
            t4.Text = 0
        End Try
    End Sub
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' Hides the floating preview box that Control_KeyUp shows while typing.
        TextboxX_fensaro2.Visible = False
        Dim dt As DataTable
        ' Restores the selection colour to match the row background, White for odd row indexes and
        ' WhiteSmoke for even ones, after CellClick set it to LightSkyBlue.
        If Not (DataGridView1.CurrentCell.RowIndex Mod 2) = 0 Then
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
        Else
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
        End If
        Try
            If DataGridView1.CurrentCell.ColumnIndex = 1 Then


                ' The amount is normalised through Val, so trailing non-digits are dropped:
                ' "12abc" becomes 12.
                DataGridView1.CurrentCell.Value = Val(DataGridView1.CurrentCell.Value.ToString())
            End If
            If DataGridView1.CurrentCell.ColumnIndex = 2 Then


                Try
                    ' The date text is reduced to its digits and reformatted as four, two and two
                    ' digits separated by slashes, so input typed with or without slashes ends up
                    ' in the same fixed layout.
                    DataGridView1.CurrentCell.Value = Format(Val(Replace(Trim(DataGridView1.CurrentCell.Value.ToString), "/", "")), "####/##/##")
                    ' An invalid date, or any exception while checking it, puts back the value
                    ' saved in CellBeginEdit. It also records the cell in i and j so that KeyUp
                    ' returns focus to it, and then skips the save.
                    If Not (IsDate(tabdil(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString())))) Then
                        Pmsgbox.ShowMessage(1, "لطفا تاریخ اجرا را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        DataGridView1.CurrentRow.Cells(2).Value = date_ejra_aval
                        i = DataGridView1.CurrentCell.RowIndex
                        j = DataGridView1.CurrentCell.ColumnIndex
                        Exit Sub
                    End If
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, "لطفا تاریخ اجرا را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    DataGridView1.CurrentRow.Cells(2).Value = date_ejra_aval
                    i = DataGridView1.CurrentCell.RowIndex
                    j = DataGridView1.CurrentCell.ColumnIndex
                    Exit Sub
                End Try
                Dim tarikh As String = Trim(DataGridView1.CurrentCell.Value.ToString())
                ' When DateFunction.controle_tarikh_system rejects the date, the edit is cancelled
                ' instead of restored, and focus is again queued to return to this cell.
                If Not (DateFunction.controle_tarikh_system(tarikh, "")) Then

                    i = DataGridView1.CurrentCell.RowIndex
                    j = DataGridView1.CurrentCell.ColumnIndex
                    DataGridView1.CancelEdit()
                    Exit Sub
                End If

                ' The comparison is done on text; because both values use the same zero-padded
                ' slash layout, text order follows date order. A date earlier than data_ejra is
                ' rejected.
                If Trim(DataGridView1.CurrentCell.Value.ToString()) < data_ejra Then

                    i = DataGridView1.CurrentCell.RowIndex
                    j = DataGridView1.CurrentCell.ColumnIndex
                    Pmsgbox.ShowMessage(1, "تاریخ اجرا نمی تواند از تاریخ اجرای حکم کوچکتر باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    DataGridView1.CurrentRow.Cells(2).Value = date_ejra_aval
                    Exit Sub

                End If
                dt = New DataTable
                ' The upper limit is date_atabar from p_Ev_Ahkam_Moshakhasat_show; if no row is
                ' found or the value is blank, no upper limit is applied.
                dt = objDbfunctions.FunQry("SELECT date_atabar FROM p_Ev_Ahkam_Moshakhasat_show where sh_hokm=N'" & Replace(sh_hokm, "'", "''") & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    If Trim(DataGridView1.CurrentCell.Value.ToString()) > Trim(dt.Rows(0).Item(0).ToString()) And Not Trim(dt.Rows(0).Item(0).ToString()) = "" Then
                        i = DataGridView1.CurrentCell.RowIndex
                        j = DataGridView1.CurrentCell.ColumnIndex
                        Pmsgbox.ShowMessage(1, "تاریخ اجرا نمی تواند از تاریخ اعتبار حکم بزرگتر باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        DataGridView1.CurrentRow.Cells(2).Value = date_ejra_aval
                        Exit Sub
                    End If
                End If



            End If
        Catch
        End Try
        ' The save runs whenever validation did not exit early, including when an exception inside
        ' the Try was swallowed.
        sabt_dg()
        ' A zero amount sets Cells(3) to -1, so a later nonzero amount goes through the insert
        ' path, with its fallback to update if the row still exists.
        If Val(DataGridView1.CurrentRow.Cells(1).Value.ToString()) = 0 Then
            DataGridView1.CurrentRow.Cells(3).Value = -1
        End If
    End Sub
    ''' <summary>
    ''' Rejects values that the grid cannot convert to the column type, and cancels the edit to
    ''' restore the previous cell value.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CancelEdit()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Key filter for the amount and date editors: only Enter, backspace (code 8) and digits get
    ''' through, and every other key is marked handled so it never reaches the text.
    ''' </summary>
    Private Sub validatecell(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim namotabar As Integer
        If Asc(e.KeyChar) = Keys.Enter _
        OrElse Asc(e.KeyChar) = 8 OrElse IsNumeric(e.KeyChar) Then
            namotabar = 0

        Else
            namotabar = 1
        End If
        If namotabar = 1 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' When nomayeshmab is set, shows the numeric value being typed in a yellow box placed 470
    ''' pixels left of and 70 pixels above the cell's screen position; a cell at screen point
    ''' (900,400) puts the box at (430,330).
    ''' </summary>
    Private Sub Control_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If nomayeshmab Then
            If DataGridView1.CurrentCell.ColumnIndex = 1 Or DataGridView1.CurrentCell.ColumnIndex = 2 Then
                TextboxX_fensaro2.Visible = True

                Dim o As Point = DataGridView1.PointToScreen(DataGridView1.GetCellDisplayRectangle(DataGridView1.CurrentCell.ColumnIndex, DataGridView1.CurrentCell.RowIndex, False).Location)
                TextboxX_fensaro2.BackColor = Color.LightYellow
                TextboxX_fensaro2.Location = New System.Drawing.Point(o.X - 470, o.Y - 70)
                TextboxX_fensaro2.Text = Val(DataGridView1.CurrentCell.EditedFormattedValue.ToString.Trim())

            End If
        End If
    End Sub
    ''' <summary>
    ''' The grid reuses its editing control across cells. Removing the handlers before adding them
    ''' keeps repeated EditingControlShowing events from attaching the same handler more than once.
    ''' </summary>
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing

        If DataGridView1.CurrentCell.ColumnIndex = 1 Or DataGridView1.CurrentCell.ColumnIndex = 2 Then
            RemoveHandler e.Control.KeyUp, New System.Windows.Forms.KeyEventHandler(AddressOf Control_KeyUp)
            RemoveHandler e.Control.KeyUp, New System.Windows.Forms.KeyEventHandler(AddressOf Control_KeyUp)
            AddHandler e.Control.KeyUp, New System.Windows.Forms.KeyEventHandler(AddressOf Control_KeyUp)
        End If
        If DataGridView1.CurrentCell.ColumnIndex = 1 Or DataGridView1.CurrentCell.ColumnIndex = 2 Then
            RemoveHandler e.Control.KeyPress, New System.Windows.Forms.KeyPressEventHandler(AddressOf validatecell)
            RemoveHandler e.Control.KeyPress, New System.Windows.Forms.KeyPressEventHandler(AddressOf validatecell)
            AddHandler e.Control.KeyPress, New System.Windows.Forms.KeyPressEventHandler(AddressOf validatecell)


        Else
            ' In other columns only the key filter is detached, so the name column accepts any
            ' text.
            RemoveHandler e.Control.KeyPress, New System.Windows.Forms.KeyPressEventHandler(AddressOf validatecell)
            RemoveHandler e.Control.KeyPress, New System.Windows.Forms.KeyPressEventHandler(AddressOf validatecell)

        End If
    End Sub
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        ' While ToolStripButton8 is enabled, NumPad0 on the amount column zeroes the amount and
        ' saves it at once, with the same -1 marking used in CellEndEdit.
        If ToolStripButton8.Enabled Then
            If e.KeyCode = Keys.NumPad0 Then
                If DataGridView1.CurrentCell.ColumnIndex = 1 Then
                    DataGridView1.CurrentCell.Value = 0
                    sabt_dg()
                    If Val(DataGridView1.CurrentRow.Cells(1).Value.ToString()) = 0 Then
                        DataGridView1.CurrentRow.Cells(3).Value = -1
                    End If
                End If
            End If
        End If

        ' Moves focus back to the cell rejected in CellEndEdit, which is done here rather than
        ' during that event. Afterwards i and j are reset, so the jump happens only once.
        If i > -1 And j > -1 Then
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(i).Cells(j)
                i = -1
                j = -1
            Catch ex As Exception

            End Try
        End If
        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue


    End Sub

    ''' <summary>
    ''' Opens D_Frm_Av_Marefi_Mazaya1 modally, disposes it after it closes, and then calls dg_show
    ''' to rebuild the grid.
    ''' </summary>
    Private Sub تعریفمزایاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفمزایاToolStripMenuItem.Click
        D_Frm_Av_Marefi_Mazaya1.ShowDialog()
        D_Frm_Av_Marefi_Mazaya1.Dispose()
        dg_show()

    End Sub
End Class
