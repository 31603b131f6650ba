' Keeps file attachments as binary blobs in table zamayemA, scoped by Noe, code_sform and
' codesalmali with every code_a..code_dy column equal to '0', and lets the user upload, open and
' delete them. When shown, the form clears a per-user temp folder and fills the grid. Opening
' writes every attachment's blob to that folder and launches the selected one with its associated
' program. On close, each file copy is read back and its bytes are written over the row with the
' same id, so edits made in the external program are saved. The temp file name pattern "code_sform
' - id - name_file.format" is built in four places and must stay the same in all of them.
Imports System.IO
Imports System.Data.SqlClient
Public Class Form_zamayemD1
    ''' <summary>
    ''' Both values filter every query, so they must be set before the form is shown; the Shown
    ''' handler loads the grid with them straight away.
    ''' </summary>
    Public code_sform As String = ""
    Public Noe As String = ""
    ''' <summary>
    ''' Filled only by Nomayesh and read by the closing handler. If no file was opened, it stays
    ''' empty and closing saves nothing.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Set to the working directory in the Shown handler. Until then it is empty and the temp paths
    ''' would be relative.
    ''' </summary>
    Dim Buffer As String = ""
    Private Sub Form_zamayemA_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' dt columns are name_file(0), name(1), format(2), id(3). The path built here must match
        ' the one Nomayesh used when it wrote the file.
        For i As Integer = 0 To (dt.Rows.Count - 1)
            Dim Img() As Byte
            Dim readPath As String = Buffer & "\temp\" & Fensaro.set_data.IdKarbar & "\" & (code_sform) & " - " & Trim((dt.Rows(i).Item(3).ToString)) & " - " & Trim((dt.Rows(i).Item(0).ToString)) & "." & Trim((dt.Rows(i).Item(2).ToString))
            ' Rows whose path would resolve outside the user's temp folder are skipped. Files that
            ' are missing or locked are also skipped by the catch below, so that row's blob stays
            ' unchanged.
            If Not IsInsideFolder(Buffer & "\temp\" & Fensaro.set_data.IdKarbar, readPath) Then Continue For
            Try
                Img = System.IO.File.ReadAllBytes(readPath)
            Catch ex As Exception
                Continue For
            End Try
            Dim cmd As New SqlCommand
            cmd.Connection = Form_voroda.con
            ' A failure is reported for that row only; the loop goes on with the remaining
            ' attachments.
            cmd.CommandText = "update zamayemA set name=@name where  Noe=@Noe and  code_s =" & Val(code_sform) & " and salmali=@salmali and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0' and id=" & Val((dt.Rows(i).Item(3)).ToString) & " "
            cmd.Parameters.AddWithValue("@name", Img)
            cmd.Parameters.AddWithValue("@Noe", Noe)
            cmd.Parameters.AddWithValue("@salmali", codesalmali)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                Call Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
        Next
    End Sub
    ''' <summary>
    ''' GetFullPath resolves any "..\" parts before the prefix test. Appending "\" stops a folder
    ''' ending "\temp\5" from matching "\temp\50\x.pdf". Paths containing * or ? are rejected. Any
    ''' exception, such as from illegal path characters, returns False.
    ''' </summary>
    Private Shared Function IsInsideFolder(ByVal folder As String, ByVal filePath As String) As Boolean
        Try
            Dim root As String = System.IO.Path.GetFullPath(folder).TrimEnd("\"c) & "\"
            Dim full As String = System.IO.Path.GetFullPath(filePath)
            Return full.StartsWith(root, StringComparison.OrdinalIgnoreCase) AndAlso full.IndexOfAny(New Char() {"*"c, "?"c}) < 0
        Catch ex As Exception
            Return False
        End Try
    End Function
    Private Sub Form_zamayemA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.Escape) Then Me.Close()
    End Sub

    Public Sub Nomayesh()
        Try
            ' If there is no current row, reading it throws and the catch shows the same message.
            ' Or evaluates both sides, so a missing row cannot slip past the first test.
            If Not GridEX1.CurrentRow.Selected Or GridEX1.CurrentRow.RowIndex < 0 Then
                Call Pmsgbox.ShowMessage(1, "فایل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch ex As Exception
            Call Pmsgbox.ShowMessage(1, "فایل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        ' Reloads every attachment, blobs included, so the closing handler later has the full list
        ' to write back.
        dt = objDbfunctions.FunQry(("select name_file,name,format,id from zamayemA where   Noe='" & Noe & "' and code_s =" & Val(code_sform) & " and salmali=" & codesalmali & " and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'"), ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1 Step 1
                ' Example: code_sform "12", id 3, name_file "report", format "pdf" gives
                ' "<Buffer>\temp\<IdKarbar>\12 - 3 - report.pdf".
                Dim filePath As String = Buffer & "\temp\" & Fensaro.set_data.IdKarbar & "\" & (code_sform) & " - " & Trim((dt.Rows(i).Item(3).ToString)) & " - " & Trim((dt.Rows(i).Item(0).ToString)) & "." & Trim((dt.Rows(i).Item(2).ToString))
                If Not IsInsideFolder(Buffer & "\temp\" & Fensaro.set_data.IdKarbar, filePath) Then Continue For
                ' An existing copy is left untouched, so edits made since it was first written are
                ' not overwritten by the stored bytes. Write errors are ignored and that file is
                ' simply not produced.
                If System.IO.File.Exists(filePath) = True Then
                Else
                    Try
                        System.IO.File.WriteAllBytes(filePath, dt.Rows(i).Item(1))
                    Catch ex As Exception

                    End Try
                End If
            Next
            Try
                ' Grid cells are name_file(0), format(1), id(2), as set in dg_name_show, so this
                ' rebuilds the same name as above for the selected row.
                Dim openPath As String = Buffer & "\temp\" & Fensaro.set_data.IdKarbar & "\" & (code_sform) & " - " & Trim(((GridEX1.CurrentRow.Cells(2).Value).ToString)) & " - " & Trim(((GridEX1.CurrentRow.Cells(0).Value).ToString)) & "." & Trim(((GridEX1.CurrentRow.Cells(1).Value).ToString))
                If IsInsideFolder(Buffer & "\temp\" & Fensaro.set_data.IdKarbar, openPath) Then
                    ' Process.Start opens the file with the program the shell associates with its
                    ' extension.
                    System.Diagnostics.Process.Start(openPath)
                End If
            Catch ex As Exception

            End Try
        Else
        End If
    End Sub

    Private Sub ButtonX6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX6.Click
        Call Nomayesh()
    End Sub
    ''' <summary>
    ''' FileInfo.Length is the size in bytes. A missing file throws; here that reaches the caller's
    ''' catch.
    ''' </summary>
    Public Shared Function GetFileSize(ByVal MyFilePath As String) As Long
        'Function that returns file size
        Dim MyFileInfo As New System.IO.FileInfo(MyFilePath)
        Dim MyFileLen As Long
        MyFileLen = MyFileInfo.Length
        GetFileSize = MyFileLen
    End Function
    Private Sub ButtonX14_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonX14.Click
        Try
            Try
                OpenFileDialog1.FileName = ""
            Catch ex As Exception

            End Try
            With OpenFileDialog1
                .Filter = "All(*.jpegs;*,pdf;*.xls;*.word;*.dat)|*.xls;*.xlsx;*.docx;*.doc;*.pdf;*.dat;*.jpg|All Files (*.*)|*.*"
                .FilterIndex = 1
                .Title = "مسیر و فایل مورد نظر را انتخاب نمائید"
            End With
            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The limit is 150,000,000 bytes. A larger file is refused before it is read into
                ' memory.
                If GetFileSize(OpenFileDialog1.FileName) > 150000000 Then
                    Call Pmsgbox.ShowMessage(1, "حجم فایل فوق بیشتر از 150 مگا بایت می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If

                Dim code_Fr As Integer = 1
                Dim dtch As New DataTable
                ' The next id is max(id)+1 over this code_s and salmali, with no Noe filter. With
                ' no rows, max returns NULL, Val("") gives 0, and the first id is 1.
                dtch = objDbfunctions.FunQry(" select max(id) from zamayemA where code_s =" & Val(code_sform) & " and salmali=" & codesalmali & " and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'", ClsFunction.DataType.DataTable)
                If dtch.Rows.Count > 0 Then
                    code_Fr = Val(dtch.Rows(0).Item(0).ToString) + 1
                End If
                Dim WavImage As Byte()
                Try
                    WavImage = System.IO.File.ReadAllBytes(OpenFileDialog1.FileName)
                Catch ex As Exception
                    Call Pmsgbox.ShowMessage(1, "لطفا فایل مناسب را انتخاب کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub

                End Try
                Dim cmd As New SqlCommand
                cmd.Connection = Form_voroda.con
                cmd.CommandText = "insert into zamayemA (Noe, salmali, code_s, code_a, code_sh, code_b, code_da, code_dy, name, name_file, id, format, size)values(@Noe, @salmali, @code_s, @code_a, @code_sh, @code_b, @code_da, @code_dy, @name, @name_file, @id, @format, @size)"
                cmd.Parameters.AddWithValue("@Noe", Noe)
                cmd.Parameters.AddWithValue("@salmali", codesalmali)
                cmd.Parameters.AddWithValue("@code_s", Val(code_sform))
                cmd.Parameters.AddWithValue("@code_a", "0")
                cmd.Parameters.AddWithValue("@code_sh", "0")
                cmd.Parameters.AddWithValue("@code_b", "0")
                cmd.Parameters.AddWithValue("@code_da", "0")
                cmd.Parameters.AddWithValue("@code_dy", "0")
                cmd.Parameters.AddWithValue("@name", WavImage)
                cmd.Parameters.AddWithValue("@name_file", IO.Path.GetFileNameWithoutExtension(OpenFileDialog1.FileName))
                cmd.Parameters.AddWithValue("@id", code_Fr)
                ' For "C:\docs\report.pdf", name_file becomes "report" and format becomes "pdf";
                ' these feed the temp file name later.
                cmd.Parameters.AddWithValue("@format", Replace(IO.Path.GetExtension(OpenFileDialog1.FileName), ".", ""))
                cmd.Parameters.AddWithValue("@size", GetFileSize(OpenFileDialog1.FileName))
                cmd.ExecuteNonQuery()
                ' The grid is refreshed only after a successful insert; any failure above goes to
                ' the outer catch and its message.
                Call dg_name_show()
            End If
        Catch ex As Exception
            Call Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    ''' <summary>
    ''' Shows only id, format and name_file, without the blobs, ordered by id. It then binds grid
    ''' columns 0, 1 and 2 to name_file, format and id, which Nomayesh and ButtonX17_Click rely on
    ''' when they read cells by index.
    ''' </summary>
    Sub dg_name_show()
        Dim dtab As New DataTable
        dtab = objDbfunctions.FunQry(" select id,format,name_file from zamayemA where  Noe='" & Noe & "' and code_s =" & Val(code_sform) & " and salmali=" & codesalmali & " and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0' order by id", ClsFunction.DataType.DataTable)
        Try
            ' If the grid cannot be unbound, the refresh is abandoned and the old binding stays.
            GridEX1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        GridEX1.DataSource = dtab
        GridEX1.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridEX1.RootTable.Columns(0).DataMember = "name_file"
        GridEX1.RootTable.Columns(1).DataMember = "format"
        GridEX1.RootTable.Columns(2).DataMember = "id"
        Try
            GridEX1.Row = -3
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Opens Frm_scand modally, then disposes that instance once it closes.
    ''' </summary>
    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        Frm_scand.ShowDialog()
        Frm_scand.Dispose()
    End Sub

    Private Sub ButtonX17_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonX17.Click
        Try
            If Not GridEX1.CurrentRow.Selected Or GridEX1.CurrentRow.RowIndex < 0 Then
                Call Pmsgbox.ShowMessage(1, "فایل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch ex As Exception
            Call Pmsgbox.ShowMessage(1, "فایل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End Try
        ' Only an explicit No cancels; any other result goes on with the delete.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید فایل مورد نظر حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If


        Try
            ' The local copy is removed first. Errors, such as a file that was never written, are
            ' ignored so the database row is still deleted.
            Dim killPath As String = Buffer & "\temp\" & Fensaro.set_data.IdKarbar & "\" & (code_sform) & " - " & Trim((GridEX1.CurrentRow.Cells(2).Value).ToString) & " - " & Trim(((GridEX1.CurrentRow.Cells(0).Value).ToString)) & "." & Trim(((GridEX1.CurrentRow.Cells(1).Value).ToString))
            If IsInsideFolder(Buffer & "\temp\" & Fensaro.set_data.IdKarbar, killPath) Then
                Kill(killPath)
            End If
        Catch ex As Exception

        End Try

        ' Deletes the single row whose id is in the selected row's third cell, within the same
        ' Noe, code_s and salmali scope.
        objDbfunctions.FunQry(("delete  from zamayemA where  Noe='" & Noe & "' and code_s =" & Val(code_sform) & " and salmali=" & codesalmali & " and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0' and id=" & Val((GridEX1.CurrentRow.Cells(2).Value).ToString) & " "), ClsFunction.DataType.DataTable)
        Call dg_name_show()
    End Sub

    Private Sub PanelEx1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanelEx1.Click

    End Sub
    Private Sub Form_zamayemA_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Every temp path is relative to this directory.
        Buffer = System.Environment.CurrentDirectory
        Try
            ' CreateDirectory does nothing if the folder already exists.
            System.IO.Directory.CreateDirectory(Buffer & "\temp\" & Fensaro.set_data.IdKarbar)
        Catch ex As Exception

        End Try
        Try
            ' Removes leftovers from an earlier session. Nomayesh skips files that already exist,
            ' so a stale copy would otherwise be opened and then saved over the stored blob on
            ' close.
            Kill(Buffer & "\temp\" & Fensaro.set_data.IdKarbar & "\*.*")
        Catch ex As Exception

        End Try
        ' Loads the grid only after Buffer and the folder are ready.
        Call dg_name_show()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A double-click opens the row the same way as ButtonX6.
    ''' </summary>
    Private Sub GridEX1_RowDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs) Handles GridEX1.RowDoubleClick
        Call Nomayesh()
    End Sub
End Class
