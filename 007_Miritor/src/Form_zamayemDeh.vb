' This form lists the files attached to one record in Table_P_zamayem, keyed by code_dy, FrmName
' and CodeRadif, and stores each file's bytes in the name column. When the form is shown it clears
' the local temp folder and fills the grid. Adding a file reads it from disk and inserts it with
' the next free id. Opening extracts every attachment of the record into a temp folder and
' launches the selected one. On closing, those temp copies are read back into the database, so any
' edits made in the external program are saved. The field dt carries the extracted rows from the
' open step to the closing step.
Imports System.Data.SqlClient
Imports calriro.modPublic
Imports calriro.clsDbFunctions
Imports System.IO
Imports System.Math
Imports CrystalDecisions
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Public Class Form_zamayemDeh
    ''' <summary>
    ''' Holds the rows from the most recent open: name_file, name, format and id, in that column
    ''' order. It stays empty until ButtonX6 runs, so closing before any open writes nothing back.
    ''' </summary>
    Private dt As New DataTable

    ''' <summary>
    ''' For each extracted row, this re-reads its temp copy and overwrites the stored bytes of the
    ''' matching row. Any row whose file is missing or unreadable is skipped. Failed updates are
    ''' ignored. ButtonX6 also calls this handler directly.
    ''' </summary>
    Private Sub Form_P_zamayem_FormClosing(ByVal sender As Object, _
                                           ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim a As Integer
        For a = 0 To dt.Rows.Count - 1
            Dim writeData As Byte()
            Try
                ' The file name is built as "id - name_file.format"; for example, id 3, name_file
                ' "plan" and format "pdf" give "3 - plan.pdf". ButtonX6 writes files under this
                ' same name.
                writeData = System.IO.File.ReadAllBytes(set_data.buffer & "\temp\" & Trim(dt.Rows(a).Item(3).ToString) & " - " & Trim(dt.Rows(a).Item(0).ToString) & "." & Trim(dt.Rows(a).Item(2).ToString))
            Catch ex As Exception
                Continue For
            End Try
            Try
                Dim comm As New SqlClient.SqlCommand
                comm.Connection = ClsFunction.setcon
                ' The id goes through Val, so a non-numeric value becomes 0 and matches no row.
                comm.CommandText = _
                    "update Table_P_zamayem set name=@name where  id=" & Val(dt.Rows(a).Item(3).ToString) & "   and code_dy=@code_dy and FrmName=@FrmName and CodeRadif=@CodeRadif "
                comm.Parameters.AddWithValue("@name", writeData)
                comm.Parameters.AddWithValue("@code_dy", code_dy)
                comm.Parameters.AddWithValue("@FrmName", Bravara.ClsFunction.toPersianSQL(FrmName))
                comm.Parameters.AddWithValue("@CodeRadif", CodeRadif)
                comm.ExecuteNonQuery()
            Catch ex As Exception
            End Try
        Next

        Try
            ' The wildcard delete removes the extracted copies. Errors, such as no matching files
            ' or a file still open elsewhere, are swallowed.
            Kill(System.AppDomain.CurrentDomain.BaseDirectory & "temp\*.*")
        Catch ex As Exception
        End Try

    End Sub

    Private Sub Form_P_zamayem_KeyDown(ByVal sender As Object, _
 ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub ButtonX6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX6.Click
        Dim a As Integer
        ' Writes edited copies back to the database before they are cleared.
        Form_P_zamayem_FormClosing(Me, New System.Windows.Forms.FormClosingEventArgs(CloseReason.None, False))
        For a = 0 To GridEX1.RowCount - 1
            Try
                Kill(System.AppDomain.CurrentDomain.BaseDirectory & "temp\*.*")
            Catch ex As Exception
            End Try
        Next
        Try
            ' If no current row exists, reading CurrentRow throws, and the Catch shows the same
            ' not-selected message.
            If (Not GridEX1.CurrentRow.Selected) Or GridEX1.CurrentRow.RowIndex < 0 Then
                Call Pmsgbox.ShowMessage(1, "فایل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

        Catch ex As Exception
            Call Pmsgbox.ShowMessage(1, "فایل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        ' Every attachment of the record is loaded, including its bytes, so that the closing
        ' handler can later match each temp file by id.
        dt = QueryZamayem("select name_file,name,format,id from Table_P_zamayem  where  code_dy=@code_dy and FrmName=@FrmName and CodeRadif=@CodeRadif ")


        If dt.Rows.Count > 0 Then
            For a = 0 To dt.Rows.Count - 1
                ' Only files not already present are written, so an existing copy in temp is left
                ' as it is.
                If File.Exists(set_data.buffer & "\temp\" & Trim(dt.Rows(a).Item(3).ToString) & " - " & Trim(dt.Rows(a).Item(0).ToString) & "." & Trim(dt.Rows(a).Item(2).ToString)) = False Then
                    Try
                        ' Item(1) is the name column, which holds the file's stored bytes.
                        System.IO.File.WriteAllBytes(set_data.buffer & "\temp\" & Trim(dt.Rows(a).Item(3).ToString) & " - " & Trim(dt.Rows(a).Item(0).ToString) & "." & Trim(dt.Rows(a).Item(2).ToString), dt.Rows(a).Item(1))
                    Catch ex As Exception
                    End Try
                End If
            Next

            Try
                ' The grid maps Cells(0) to name_file, Cells(1) to format and Cells(2) to id,
                ' which rebuilds the same "id - name_file.format" path. Process.Start opens the
                ' file with its associated program, and failures are ignored.
                Process.Start((set_data.buffer & "\temp\" & Trim(GridEX1.CurrentRow.Cells(2).Value.ToString) & " - " & Trim(GridEX1.CurrentRow.Cells(0).Value.ToString) & "." & Trim(GridEX1.CurrentRow.Cells(1).Value.ToString)))
            Catch ex As Exception
            End Try
        Else

        End If

    End Sub

    Private Sub ButtonX14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX14.Click
        Try
            OpenFileDialog1.FileName = ""
        Catch ex As Exception
        End Try

        With OpenFileDialog1
            ' The first filter entry restricts the dialog to the listed extensions. The second
            ' entry allows any file.
            .Filter = "All(*.jpegs;*,pdf;*.xls;*.word;*.dat)|*.xls;*.xlsx;*.docx;*.doc;*.pdf;*.dat;*.jpg|All Files (*.*)|*.*"
            .FilterIndex = 1
            .Title = "مسیر و فایل مورد نظر را انتخاب نمائید"
        End With

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' Files whose GetFileSize result exceeds 50000000 are rejected before any database
            ' work starts.
            If ClsFunction.GetFileSize(OpenFileDialog1.FileName) > 50000000 Then
                Call Pmsgbox.ShowMessage(1, "حجم فایل فوق بیشتر از 50 مگا بایت می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            ' When set_data reports no id, or an id with no record in the database,
            ' CreateCodeForZamayem is called on the form object whose FrmName matches. An
            ' unmatched FrmName calls nothing.
            If set_data.HasId = False Or (set_data.HasId = True And set_data.HasRecordInDb = False) Then
                If FrmName = "پروانه کسب" Then Bravara.Classfrm.SForm_ER_Parvane.CreateCodeForZamayem()
                If FrmName = "ادوات" Then Bravara.Classfrm.SForm_ER_Adavat.CreateCodeForZamayem()
                If FrmName = "اماکن عمومی" Then Bravara.Classfrm.SForm_ER_Amaken_OM.CreateCodeForZamayem()
                If FrmName = "اماکن خصوصی" Then Bravara.Classfrm.SForm_ER_Amaken_Kh.CreateCodeForZamayem()

                If FrmName = "مشخصات افراد خانواده" Then Bravara.Classfrm.SForm_ER_Khanevar_Afrad.CreateCodeForZamayem()

                ' For the land form, the visible f1Form_ER_Zamin instance is used; otherwise
                ' SForm_ER_Zamin is used.
                If FrmName = "زمین ها" Then
                    If Bravara.Classfrm.f1Form_ER_Zamin.Visible Then Bravara.Classfrm.f1Form_ER_Zamin.CreateCodeForZamayem()
                    If Not Bravara.Classfrm.f1Form_ER_Zamin.Visible Then Bravara.Classfrm.SForm_ER_Zamin.CreateCodeForZamayem()
                End If

                If FrmName = "مشخصات چاه" Then Bravara.Classfrm.SForm_ER_Zamin_Chah.CreateCodeForZamayem()

                If FrmName = "اطلاعات سند" Then Bravara.Classfrm.SForm_ER_Zamin_Sanad.CreateCodeForZamayem()
            End If

            Dim id As Integer = 1
            Dim dt As New DataTable
            ' The new id is the record's current max(id) plus 1; for example, ids 1, 2 and 5 give
            ' 6. With no attachments, max returns NULL, Val("") gives 0, and the id becomes 1.
            dt = QueryZamayem(" select max(id) from Table_P_zamayem where    code_dy=@code_dy and FrmName=@FrmName and CodeRadif=@CodeRadif  ")
            If dt.Rows.Count > 0 Then id = CInt(Val(dt.Rows(0).Item(0).ToString) + 1)

            Dim writeData As Byte()
            Try
                writeData = System.IO.File.ReadAllBytes(OpenFileDialog1.FileName)
            Catch ex As Exception
                Call Pmsgbox.ShowMessage(1, "لطفا فایل مناسب را انتخاب کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            Dim comm As New SqlClient.SqlCommand
            comm.Connection = ClsFunction.setcon

            comm.CommandText = _
            "insert into Table_P_zamayem ( name, name_file, id, format, size ,  code_dy,FrmName,CodeRadif)values(  @name, @name_file, @id, @format, @size , @code_dy,@FrmName,@CodeRadif)"

            comm.Parameters.AddWithValue("@name", writeData)
            comm.Parameters.AddWithValue("@name_file", Path.GetFileNameWithoutExtension(OpenFileDialog1.FileName))
            comm.Parameters.AddWithValue("@id", id)
            ' GetExtension keeps the leading dot, and Replace strips it, so "Report.PDF" is stored
            ' as "PDF".
            comm.Parameters.AddWithValue("@format", Replace(System.IO.Path.GetExtension(OpenFileDialog1.FileName), ".", ""))
            comm.Parameters.AddWithValue("@size", ClsFunction.GetFileSize(OpenFileDialog1.FileName))

            comm.Parameters.AddWithValue("@code_dy", code_dy)
            comm.Parameters.AddWithValue("@FrmName", Bravara.ClsFunction.toPersianSQL(FrmName))
            comm.Parameters.AddWithValue("@CodeRadif", CodeRadif)

            ' Unlike the other database calls in this form, the insert has no Try, so a failure
            ' here propagates to the caller.
            comm.ExecuteNonQuery()

            ' The grid is reloaded so that the new attachment appears in id order.
            dg_name_show()
        End If
    End Sub
    Private Function QueryZamayem(ByVal sql As String) As DataTable
        Dim table As New DataTable
        Using comm As New SqlClient.SqlCommand(sql, ClsFunction.setcon)
            comm.Parameters.AddWithValue("@code_dy", code_dy)
            comm.Parameters.AddWithValue("@FrmName", Bravara.ClsFunction.toPersianSQL(FrmName))
            comm.Parameters.AddWithValue("@CodeRadif", CodeRadif)
            Using da As New SqlClient.SqlDataAdapter(comm)
                da.Fill(table)
            End Using
        End Using
        Return table
    End Function

    Sub dg_name_show()
        Dim dt As New DataTable
        ' Only the id, format and name_file columns are loaded here; the file bytes stay in the
        ' database until ButtonX6 runs.
        dt = QueryZamayem(" select id,format,name_file from Table_P_zamayem where   code_dy=@code_dy  and FrmName=@FrmName and CodeRadif=@CodeRadif  order by id")
        Try
            GridEX1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        GridEX1.DataSource = dt

        GridEX1.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        ' This column order is what ButtonX6 and ButtonX17 rely on when they read Cells(0),
        ' Cells(1) and Cells(2).
        GridEX1.RootTable.Columns(0).DataMember = "name_file"
        GridEX1.RootTable.Columns(1).DataMember = "format"
        GridEX1.RootTable.Columns(2).DataMember = "id"

        GridEX1.UpdateData()
        Try
            GridEX1.Row = -3
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The scan dialog is shown modally and disposed once it closes.
    ''' </summary>
    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click

        Frm_scanDeh.ShowDialog()
        Frm_scanDeh.Dispose()
    End Sub

    Private Sub ButtonX17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX17.Click

        Try
            If (Not GridEX1.CurrentRow.Selected) Or GridEX1.CurrentRow.RowIndex < 0 Then
                Call Pmsgbox.ShowMessage(1, "فایل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch ex As Exception
            Call Pmsgbox.ShowMessage(1, "فایل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        ' Only a No answer cancels; any other result goes on to delete.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید فایل مورد نظر حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try
            ' This removes a local copy under the picture folder named "id - name_file.format". A
            ' missing file is ignored.
            Kill(set_data.buffer & "\picture\" & Trim(GridEX1.CurrentRow.Cells(2).Value.ToString) & " - " & Trim(GridEX1.CurrentRow.Cells(0).Value.ToString) & "." & Trim(GridEX1.CurrentRow.Cells(1).Value.ToString))
        Catch ex As Exception
        End Try

        ' The row is deleted by its grid id together with the three record keys, so attachments of
        ' other records with the same id are untouched.
        QueryZamayem("delete  from Table_P_zamayem where  id=" & Val(GridEX1.CurrentRow.Cells(2).Value.ToString) & "   and  code_dy=@code_dy and FrmName=@FrmName and CodeRadif=@CodeRadif ")
        dg_name_show()
    End Sub

    Private Sub PanelEx1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanelEx1.Click

    End Sub

    Private Sub Form_zamayemDeh_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' With no CodeRadif, the t1 text box is hidden and the grid is enlarged to fill the space
        ' it used.
        If CodeRadif = "" Then
            t1.Visible = False
            GridEX1.Size = New Point(558, 386)
        End If
        t1.Text = sharh

    End Sub

    Private Sub Form_P_zamayem_Shown(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles MyBase.Shown
        ' In show-only mode, scanning, adding and deleting are disabled, while opening files stays
        ' available.
        If set_data.OnlyShow = True Then
            ButtonX4.Enabled = False
            ButtonX14.Enabled = False
            ButtonX17.Enabled = False
        End If

        If set_data.OnlyShow = False Then
            ButtonX4.Enabled = True
            ButtonX14.Enabled = True
            ButtonX17.Enabled = True
        End If

        Try
            ' The temp folder is created if it is missing, and any leftovers are cleared before
            ' the grid loads.
            Directory.CreateDirectory(System.AppDomain.CurrentDomain.BaseDirectory & "temp")
        Catch ex As Exception
        End Try
        Try
            Kill(System.AppDomain.CurrentDomain.BaseDirectory & "temp\*.*")
        Catch ex As Exception
        End Try

        Call dg_name_show()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try

        Catch ex As Exception
        End Try

    End Sub

    Private Sub TextboxX_fensaroAll5_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.Enter
        ' Moving focus to BindingNavigator1 stops t1 from keeping the cursor, so its text can be
        ' read but not typed into.
        Me.ActiveControl = BindingNavigator1
    End Sub
End Class
