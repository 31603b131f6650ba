' Maintains the list of description lines stored in sanadmadarekpayvast for one document number
' (code_s) within the key fields held in set_data. The grid is rebuilt from the database by
' db_show after every change. Load, the Enter key and the insert menu item add blank rows, the
' delete menu item removes a row, and CellEndEdit writes edited text back through sabt2. Each row
' is identified by its r value, which the grid keeps in a hidden third column. When sanad1 marks
' the document as registered, the sabt flag blocks every edit, and closing the form deletes any
' row left with an empty description.
Option Compare Text
Imports System.Data.SqlClient
Public Class Form_sanadmadark
    Dim id As Integer
    Public FrmName As String = ""
    Public noe As Integer = 0
    Public code_s As Integer = 0
    Dim sabt As Boolean = False
    Dim mh As String
    Dim ch As String
    Dim m_r As Integer
    Dim m_c As Integer
    Dim mab As Decimal
    Dim s As Boolean
    Dim sh_shek As String = ""
    ''' <summary>
    ''' Before the form closes, any pending cell edit is committed so that CellEndEdit saves it
    ''' through sabt2. Then every row of this document whose Sharh is empty is deleted, so blank
    ''' placeholder rows never outlive the form. This cleanup also runs when the document is
    ''' registered.
    ''' </summary>
    Private Sub Form_sanadmadark_FormClosing(ByVal sender As Object, _
   ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            Me.DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        objDbfunctions.FunQry(" delete from sanadmadarekpayvast where Sharh='' and code_s='" & code_s & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
    End Sub

    ''' <summary>
    ''' Escape closes the form from any control, because Load sets KeyPreview.
    ''' </summary>
    Private Sub Form_sanad_h_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Load decides first whether the document is locked, then shows its rows, and seeds a document
    ''' that has no rows with a single blank row.
    ''' </summary>
    Private Sub Form_sanad_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt_s As New DataTable
        sabt = False
        ' A matching sanad1 row with sabt_m = '1' means the document is registered. sabt then
        ' stays True for the life of the form and makes every editing path refuse.
        dt_s = objDbfunctions.FunQry("select sabt_m from sanad1 where sabt_m='1' and code_s='" & code_s & "' and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        If dt_s.Rows.Count > 0 Then

            sabt = True
        End If
        Me.KeyPreview = True
        db_show()
        ' A blank first row is inserted only when the document has no rows and is not locked, so
        ' the user always has a line to type into.
        If DataGridView1.Rows.Count < 1 And sabt = False Then

            ' The new r is one past the current maximum for this key. For example, if the query
            ' result converts through Val to 0, the row gets r = 1.
            Dim r As Integer = Val(objDbfunctions.FunQry(" SELECT max(r) FROM  sanadmadarekpayvast  where code_s='" & code_s & "' and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int32).ToString) + 1

            Dim cmd As New System.Data.SqlClient.SqlCommand
            cmd.Connection = ClsFunction.setcon()
            cmd.CommandText = "insert into sanadmadarekpayvast(salmali,code_s,r,Sharh,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_s,@r,@Sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            cmd.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
            cmd.Parameters.AddWithValue("@code_s", code_s)
            cmd.Parameters.AddWithValue("@r", r)
            cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
            cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
            cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
            cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            cmd.Parameters.AddWithValue("@Sharh", "")
            cmd.ExecuteNonQuery()
            ' The grid is reloaded so the inserted row appears and db_show can focus it.
            db_show()
        End If
    End Sub
    ''' <summary>
    ''' Focus goes to the description cell of the last row. When the grid is empty, Rows.Count - 1
    ''' is -1, and the resulting exception is swallowed.
    ''' </summary>
    Private Sub Form_sanad_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            Me.ActiveControl = Me.DataGridView1
            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(Me.DataGridView1.Rows.Count - 1).Cells(1)
            Me.DataGridView1.Rows(Me.DataGridView1.Rows.Count - 1).Cells(0).Selected = False
            Me.DataGridView1.Rows(Me.DataGridView1.Rows.Count - 1).Cells(1).Selected = True


        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' db_show reloads this document's rows ordered by r into the designer-defined columns, then
    ''' places the cursor on the last row's description cell. Every insert and delete path calls it
    ''' after changing the table.
    ''' </summary>
    Public Sub db_show()

        Dim dt As New DataTable
        ' ROW_NUMBER gives a display number from 1 to n in r order, whatever gaps r has. For
        ' example, rows with r 1, 3 and 4 show as 1, 2 and 3.
        dt = objDbfunctions.FunQry(" select  *,ROW_NUMBER()    OVER(ORDER BY r ) AS Row  from sanadmadarekpayvast where code_s =" & Val(code_s) & " and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by r ", ClsFunction.DataType.DataTable)
        Try
            ' The old binding is cleared before the new table is bound.
            Me.DataGridView1.DataSource = Nothing
        Catch ex As Exception
        End Try

        ' With AutoGenerateColumns off, only the three designer columns are kept. They bind by
        ' name: column 0 to the display number, column 1 to the description and column 2 to r,
        ' which the other methods read to identify the row.
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.DataSource = dt
        Me.DataGridView1.Columns(0).DataPropertyName = "Row"
        Me.DataGridView1.Columns(1).DataPropertyName = "Sharh"
        Me.DataGridView1.Columns(2).DataPropertyName = "r"

        ' Create a test DataGridViewCellStyle.
        Dim cellStyleAlt As New DataGridViewCellStyle()

        ' Change the DataGridView control's AlternatingRowsDefaultCellStyle
        ' to the test style.
        cellStyleAlt.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = cellStyleAlt
        ' This moves the cursor to the last row so a freshly appended blank row is ready for
        ' typing. An empty grid throws here, and the exception is ignored.
        Try
            Me.ActiveControl = Me.DataGridView1
            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(Me.DataGridView1.Rows.Count - 1).Cells(1)
            Me.DataGridView1.Rows(Me.DataGridView1.Rows.Count - 1).Cells(0).Selected = False
            Me.DataGridView1.Rows(Me.DataGridView1.Rows.Count - 1).Cells(1).Selected = True


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' sabt2 saves the current row's description, trimmed, into the database row of this document
    ''' whose r equals the value in grid column 2. CellEndEdit calls it after each edit.
    ''' </summary>
    Public Sub sabt2()
        Dim cmd As New System.Data.SqlClient.SqlCommand

        cmd.Connection = ClsFunction.setcon()

        cmd.CommandText = " update sanadmadarekpayvast set Sharh=@Sharh  where code_s=@code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  and r=@r"

        cmd.CommandType = CommandType.Text
        cmd.Parameters.AddWithValue("@Sharh", Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString))
        cmd.Parameters.AddWithValue("@code_s", Val(code_s))
        cmd.Parameters.AddWithValue("@salmali", set_data.id_salmali)
        cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
        cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        ' r is taken from the bound column 2, not from the row index, because the display numbers
        ' and r can differ after deletions.
        cmd.Parameters.AddWithValue("@r", Val(Trim(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)))
        cmd.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' The insert menu item places a blank row above the current row. It first shifts every row at
    ''' or after the current r down by one, then inserts the blank row at the freed r.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Try
            ' Committing the edit first saves any typed text before the row numbers move.
            Me.DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        If sabt = False Then
            If Me.DataGridView1.Rows.Count > 0 Then
                Try
                    ' A row must be visibly selected. If there is no current cell, the exception
                    ' path shows the same message.
                    If Not Me.DataGridView1.CurrentCell.Selected Then
                        Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try


                Dim cmd_u As New System.Data.SqlClient.SqlCommand
                cmd_u.Connection = ClsFunction.setcon()
                ' Every row from the current r onward moves up by one. For example, with r 1, 2
                ' and 3 and the cursor on r 2, the rows become 1, 3 and 4, and the insert then
                ' fills r 2.
                cmd_u.CommandText = " update sanadmadarekpayvast set r= r+1  where code_s=@code_s and salmali=@salmali and r>=@r and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                cmd_u.CommandType = CommandType.Text
                cmd_u.Parameters.AddWithValue("@code_s", code_s)
                cmd_u.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
                cmd_u.Parameters.AddWithValue("@r", Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString))
                cmd_u.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmd_u.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmd_u.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmd_u.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmd_u.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                ' If the shift fails, nothing is inserted, so r values never collide.
                Try
                    cmd_u.ExecuteNonQuery()
                Catch ex As Exception
                    Exit Sub
                End Try

                Dim cmd As New System.Data.SqlClient.SqlCommand
                cmd.Connection = ClsFunction.setcon()
                cmd.CommandText = "insert into sanadmadarekpayvast(salmali,code_s,r,Sharh,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_s,@r,@Sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
                cmd.Parameters.AddWithValue("@code_s", code_s)

                ' The blank row takes the current row's old r. This value is read again from the
                ' grid, which still shows the pre-shift value because db_show has not yet run.
                cmd.Parameters.AddWithValue("@r", Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString))

                cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                cmd.Parameters.AddWithValue("@Sharh", "")


                cmd.ExecuteNonQuery()
                ' The row index is remembered before the reload. After db_show the new blank row
                ' sits at that same index, and the cursor returns to its description cell.
                Dim i As Integer
                i = Me.DataGridView1.CurrentCell.RowIndex

                db_show()

                Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(i).Cells(1)
                If Me.DataGridView1.DisplayedRowCount(True) > 0 Then
                    Me.DataGridView1.CurrentCell.Selected = True
                End If




            End If

        Else
            ' A registered document cannot be changed, so only a notice is shown.
            Pmsgbox.ShowMessage(1, "سند شماره " & code_s & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
    End Sub
    
   
    ''' <summary>
    ''' The delete menu item removes the current row after confirmation, keeps at least one row, and
    ''' then puts the cursor back near the deleted position. Any error shows its message.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Try
            Me.DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        Try
            If sabt = False Then

                If Me.DataGridView1.Rows.Count > 0 Then
                    ' When only one row remains, deletion is refused, so the document never
                    ' becomes empty through this path.
                    If Me.DataGridView1.Rows.Count = 1 Then
                        Pmsgbox.ShowMessage(1, "ردیف یک قابل حذف نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                    ' The confirmation quotes the display number from column 0, not r.
                    If Pmsgbox.ShowMessage(1, " آیا می خواهید ردیف شماره" & Me.DataGridView1.CurrentRow.Cells(0).Value & " حذف شود؟", "پیغام", _
                      MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then

                        Dim CMD As New System.Data.SqlClient.SqlCommand
                        CMD.Connection = ClsFunction.setcon()

                        CMD.CommandText = " delete from sanadmadarekpayvast where r=@r and code_s=@code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                        CMD.CommandType = CommandType.Text
                        ' The row is deleted by its r, read from hidden column 2. The remaining r
                        ' values are not renumbered, and the gap is hidden by ROW_NUMBER in
                        ' db_show.
                        CMD.Parameters.AddWithValue("@r", Me.DataGridView1.CurrentRow.Cells(2).Value)
                        CMD.Parameters.AddWithValue("@code_s", code_s)
                        CMD.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                        CMD.Parameters.AddWithValue("@code_a", set_data.code_a)
                        CMD.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        CMD.Parameters.AddWithValue("@code_b", set_data.code_b)
                        CMD.Parameters.AddWithValue("@code_da", set_data.code_da)
                        CMD.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        CMD.ExecuteNonQuery()
                        Dim i As Integer
                        ' If the last row was deleted, the cursor moves to the row above it. For
                        ' example, with 4 rows and index 3 deleted, i becomes 2, which is the new
                        ' last row. Otherwise the same index now holds the following row.
                        If Me.DataGridView1.CurrentCell.RowIndex = Me.DataGridView1.Rows.Count - 1 Then
                            i = Me.DataGridView1.CurrentCell.RowIndex - 1
                        Else
                            i = Me.DataGridView1.CurrentCell.RowIndex
                        End If

                        db_show()

                        Try
                            ' The reload may leave fewer rows than i expects, so a failure to
                            ' reposition is ignored.
                            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(i).Cells(1)
                        Catch ex As Exception
                        End Try
                        If Me.DataGridView1.DisplayedRowCount(True) > 0 Then
                            Me.DataGridView1.CurrentCell.Selected = True

                        End If
                    End If
                End If

            Else
                Pmsgbox.ShowMessage(1, "سند شماره " & code_s & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

  
    ''' <summary>
    ''' Clicking a cell sets the selection highlight color.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Each completed cell edit is written straight to the database. Column 1 is the only editable
    ''' one, so this saves the description of the current row.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        sabt2()
    End Sub
    ''' <summary>
    ''' Editability is set on every cell entry. A registered document makes the whole grid
    ''' read-only. Otherwise the grid is editable except column 0, which holds the computed display
    ''' number.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            If Me.DataGridView1.Rows.Count > 0 Then

                If Me.DataGridView1.CurrentCell.ColumnIndex = 0 Then

                End If
                If sabt = True Then
                    Me.DataGridView1.ReadOnly = True

                Else
                    Me.DataGridView1.ReadOnly = False
                    Me.DataGridView1.Columns(0).ReadOnly = True

                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' When a cell cannot take the typed value, the value is replaced with an empty string so the
    ''' grid's default error dialog does not appear.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try

            Me.DataGridView1.CurrentCell.Value = ""


        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' F1 opens the description selection form with noe set to "1000" and clears noe afterwards.
    ''' Enter on a filled description cell appends a new blank row at the end.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Dim r As Integer
        Dim cmd As System.Data.SqlClient.SqlCommand
        Try


            If e.KeyCode = Keys.F1 And sabt = False Then
                Form_Entekhabe_Sharh.noe = "1000"
                Form_Entekhabe_Sharh.ShowDialog()
                Form_Entekhabe_Sharh.noe = ""


            End If

            ' Marking the key handled stops the grid's default Enter behaviour of moving down a
            ' row, so the code below controls where the cursor goes.
            If e.KeyCode = Keys.Enter And sabt = False Then
                e.Handled = True
                Try


                    If Me.DataGridView1.CurrentCell.ColumnIndex = 1 Then


                        ' An empty description blocks adding a new row, so at most one trailing
                        ' blank row is created this way.
                        If Me.DataGridView1.CurrentCell.Value.ToString.Trim = "" Then
                            Pmsgbox.ShowMessage(1, "لطفا شرح را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        End If


                        ' The new row goes after the current maximum r for this key. For example,
                        ' with r 1, 3 and 4 the new row gets r 5, whatever the display numbers
                        ' are.
                        r = Val(objDbfunctions.FunQry(" SELECT max(r) FROM  sanadmadarekpayvast  where code_s='" & code_s & "' and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int32).ToString) + 1

                        cmd = New System.Data.SqlClient.SqlCommand
                        cmd.Connection = ClsFunction.setcon()


                        cmd.CommandText = "insert into sanadmadarekpayvast(salmali,code_s,r,Sharh,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_s,@r,@Sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                        cmd.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
                        cmd.Parameters.AddWithValue("@code_s", code_s)
                        cmd.Parameters.AddWithValue("@r", r)
                        cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        cmd.Parameters.AddWithValue("@Sharh", "")
                        
                        cmd.ExecuteNonQuery()

                        ' The reload places the cursor on the last row, which is the one just
                        ' inserted.
                        db_show()
                    End If
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End Try


            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clicking the context menu commits any cell still being edited, so its text is saved before a
    ''' menu command acts on the rows.
    ''' </summary>
    Private Sub ContextMenuStrip1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextMenuStrip1.Click
        Try
            Me.DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
    End Sub
End Class
