' Handles the save step for a form with two grids, each with its own save routine. Both grids let
' only digits, Enter and Backspace be typed into columns 1 and 2. After a key-up, either grid can
' move its current cell to a position held in the shared fields i and j. sabt1 saves the first
' grid's records and sabt2 the second's, following the same sequence: check the record exists,
' check that data was entered, run the month check, ask for confirmation, check the record again,
' mark the rows saved, clear that grid's FrmFlag row, and call the grid's own follow-up routine.
Imports fensaro.FunDate


Partial Public Class F_Frm_Ev_Hokm_Kosor_Kosor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filters keystrokes for the editing control in the number columns. Character 13 (Enter) and 8
    ''' (Backspace) pass, and so does any character IsNumeric accepts. Typing "5" leaves check at 0,
    ''' so the key reaches the cell. Typing "a" sets check to 1, which is non-zero and counts as
    ''' True, so e.Handled is set and the character is dropped.
    ''' </summary>
    Private Sub validatecell(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim check As Integer
        If Asc(e.KeyChar) = 13 _
                OrElse Asc(e.KeyChar) = 8 _
                       OrElse IsNumeric(e.KeyChar) = True Then check = 0 Else check = 1
        If check Then e.Handled = True
    End Sub
    ''' <summary>
    ''' The grid reuses its editing control across cells. The handler is therefore removed before it
    ''' is added, so the control carries validatecell only once. When a cell outside columns 1 and 2
    ''' is edited, the handler is removed so that cell takes any text. RemoveHandler does nothing
    ''' when validatecell is not attached.
    ''' </summary>
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        If DataGridView1.CurrentCell.ColumnIndex = 1 Or DataGridView1.CurrentCell.ColumnIndex = 2 Then
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            AddHandler e.Control.KeyPress, AddressOf validatecell
        Else
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
        End If
    End Sub
    ''' <summary>
    ''' Same rules as the first grid's EditingControlShowing handler, applied to the second grid:
    ''' only columns 1 and 2 are limited to numeric input.
    ''' </summary>
    Private Sub DataGridView2_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView2.EditingControlShowing
        If DataGridView2.CurrentCell.ColumnIndex = 1 Or DataGridView2.CurrentCell.ColumnIndex = 2 Then
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            AddHandler e.Control.KeyPress, AddressOf validatecell
        Else
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
        End If
    End Sub
 
    ''' <summary>
    ''' Both i and j must be non-negative before the current cell moves to row i, cell j. Afterwards
    ''' they are reset to -1, so the jump happens only on the first key-up. If the position is
    ''' outside the grid, the exception is ignored and i and j keep their values.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        If i > -1 And j > -1 Then
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(i).Cells(j)
                i = -1 : j = -1
            Catch ex As Exception
            End Try
        End If
        ' Resets the selection colour on every key-up, whether or not a cell jump happened.
        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
    End Sub
    Private Sub DataGridView2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyUp
        If i > -1 And j > -1 Then
            Try
                DataGridView2.CurrentCell = DataGridView2.Rows(i).Cells(j)
                i = -1 : j = -1
            Catch ex As Exception
            End Try
        End If
        DataGridView2.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
    End Sub
 
    ''' <summary>
    ''' Returns True when the save succeeded, or when ToolStripButton18 is disabled, which counts as
    ''' nothing to save. It returns False on any failed check, or when the user answers No.
    ''' </summary>
    Private Function sabt1() As Boolean
        sabt1 = False
        If ToolStripButton18.Enabled = False Then
            sabt1 = True
            Exit Function
        End If
        ' When the person code in t1 fails test_personelmotabar, the function ends and returns
        ' False without a message of its own.
        If test_personelmotabar(Trim(Me.t1.Text)) = False Then Exit Function

        Try
            ' Commits any cell still being edited, so its value is included before the checks and
            ' the update run.
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try

        ' The record must exist in p_Ev_Hokm_Kosor_moshakhasat under the full key: shomare, person
        ' code and the five code_ fields. The person code has its single quotes doubled before it
        ' goes into the SQL text.
        dt = objDbfunctions.funqry("SELECT shomare FROM p_Ev_Hokm_Kosor_moshakhasat where shomare ='" & sh_hokm & _
            "'and code_p='" & Trim(t1.Text).Replace("'", "''") & "'  and code_a='" & code_a & _
                            "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'     ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            ShowMessage(1, "حکم مورد نظر موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Function
        End If


        ' A Tag value on t4 below 1, including an empty or non-numeric Tag which Val reads as 0,
        ' is reported as no data entered. Focus then goes to the first row, column 1. The Try
        ' covers a grid with no rows.
        If Val(t4.Tag) < 1 Then

            ShowMessage(1, "اطلاعات وارد نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.ActiveControl = DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(1)
            Catch ex As Exception
            End Try


        Else


            ' Only runs after the existence check above, so dt.Rows(0) is present. Characters 1–4
            ' and 6–7 of date_sodor are read as year and month. For a value laid out as four
            ' digits, a separator, then two digits, those give the two numbers passed to
            ' in_Etelate_mahane.
            dt = objDbfunctions.funqry("SELECT date_sodor FROM p_Ev_Hokm_Kosor_moshakhasat where shomare ='" & sh_hokm & _
                "' and code_p='" & Trim(t1.Text).Replace("'", "''") & "'  and code_a='" & code_a & _
                                "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'     ", ClsFunction.DataType.DataTable)

            ' When in_Etelate_mahane returns True for that year and month, the save stops.
            If in_Etelate_mahane(0, CInt(Val(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, 4))), CInt(Val(Mid(Trim(dt.Rows(0).Item(0).ToString), 6, 2))), True, Trim(t1.Text)) = True Then Exit Function
            If ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Function

            ' The record is checked again after the confirmation dialog. The user can leave the
            ' dialog open for some time, and the update must not run against a record that is
            ' gone.
            dt = objDbfunctions.funqry("SELECT shomare FROM p_Ev_Hokm_Kosor_moshakhasat where shomare ='" & sh_hokm & _
                "'and code_p='" & Trim(t1.Text).Replace("'", "''") & "'  and code_a='" & code_a & _
                                "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'     ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                ShowMessage(1, "حکم مورد نظر موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If

            ' Marks this grid's rows in p_Ev_kosorat_hokm_kosor as saved (sabt='1') with flag='0',
            ' using the same key as the checks above.
            objDbfunctions.funqry("update p_Ev_kosorat_hokm_kosor set sabt='1',flag='0' where  shomare='" & sh_hokm & _
                                    "' and code_p='" & Trim(t1.Text).Replace("'", "''") & "'  and code_a='" & code_a & _
                                                   "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'     ", ClsFunction.DataType.DataTable)
            ' Removes the FrmFlag row for this form with the suffix "_1", for the current user and
            ' this key. The second grid uses "_2", so each grid's flag is cleared separately.
            objDbfunctions.funqry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "_1'  and   CodeKarbar =" & code_karbar & " and code =" & sh_hokm & _
                                    " and salmali='0' and code_a='" & code_a & _
                "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

            ' Runs only after the update and the flag removal, so it sees the rows already marked
            ' as saved.
            set_sabt_kosor()

            sabt1 = True

            ' Returns focus to the first row after a successful save. If the grid is empty, the
            ' exception is ignored and the result stays True.
            Try
                Me.ActiveControl = DataGridView1

                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(1)
            Catch ex As Exception
            End Try

        End If

    End Function


    ''' <summary>
    ''' Same sequence as sabt1, applied to the second grid. This one uses ToolStripButton2, t6.Tag,
    ''' p_Ev_taahodat_hokm_kosor, the "_2" flag suffix and set_sabt_taahodat.
    ''' </summary>
    Private Function sabt2() As Boolean
        sabt2 = False
        If ToolStripButton2.Enabled = False Then
            sabt2 = True
            Exit Function
        End If
        If test_personelmotabar(Trim(Me.t1.Text)) = False Then Exit Function
        Try
            DataGridView2.EndEdit()
        Catch ex As Exception
        End Try

        ' Reads all columns, but only the row count is used here to confirm the record exists.
        dt = objDbfunctions.funqry("SELECT * FROM p_Ev_Hokm_Kosor_moshakhasat where shomare ='" & sh_hokm & _
            "'and code_p='" & Trim(t1.Text).Replace("'", "''") & "'  and code_a='" & code_a & _
                            "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'     ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count < 1 Then
            ShowMessage(1, "حکم مورد نظر موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Function
        End If

        ' A Tag value on t6 below 1 means nothing was entered in the second grid. Focus moves
        ' there and the function returns False.
        If Val(t6.Tag) < 1 Then

            ShowMessage(1, "اطلاعات وارد نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.ActiveControl = DataGridView2
            Try
                DataGridView2.CurrentCell = DataGridView2.Rows(0).Cells(1)
            Catch ex As Exception
            End Try

        Else

            ' dt.Rows(0) is present because of the existence check above. The year (characters
            ' 1–4) and month (characters 6–7) from date_sodor go to the same month check that
            ' sabt1 uses.
            dt = objDbfunctions.funqry("SELECT date_sodor FROM p_Ev_Hokm_Kosor_moshakhasat where shomare ='" & sh_hokm & _
                "' and code_p='" & Trim(t1.Text).Replace("'", "''") & "'  and code_a='" & code_a & _
                                "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'     ", ClsFunction.DataType.DataTable)

            If in_Etelate_mahane(0, CInt(Val(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, 4))), CInt(Val(Mid(Trim(dt.Rows(0).Item(0).ToString), 6, 2))), True, Trim(t1.Text)) = True Then Exit Function


            If ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Function


            ' The record is checked again after the Yes/No prompt, for the same reason as in
            ' sabt1.
            dt = objDbfunctions.funqry("SELECT * FROM p_Ev_Hokm_Kosor_moshakhasat where shomare ='" & sh_hokm & _
                "'and code_p='" & Trim(t1.Text).Replace("'", "''") & "'  and code_a='" & code_a & _
                                "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'     ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                ShowMessage(1, "حکم مورد نظر موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If

            ' Marks the second grid's rows in p_Ev_taahodat_hokm_kosor as saved with flag='0'.
            objDbfunctions.funqry("update p_Ev_taahodat_hokm_kosor set sabt='1',flag='0' where  shomare='" & sh_hokm & _
                                "' and code_p='" & Trim(t1.Text).Replace("'", "''") & "'  and code_a='" & code_a & _
                                               "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'     ", ClsFunction.DataType.DataTable)
            ' Clears this form's "_2" FrmFlag row for the current user and key, leaving the first
            ' grid's "_1" row in place.
            objDbfunctions.funqry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "_2'  and   CodeKarbar =" & code_karbar & " and code =" & sh_hokm & _
                                " and salmali='0' and code_a='" & code_a & _
                "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

            ' Called after the table update, matching the order used in sabt1.
            set_sabt_taahodat()
            sabt2 = True


            Try
                Me.ActiveControl = DataGridView2
                DataGridView2.CurrentCell = DataGridView2.Rows(0).Cells(1)
            Catch ex As Exception
            End Try

        End If
       
    End Function
End Class
