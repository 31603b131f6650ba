' Stores file attachments as binary data in the daryaftzamayem table, scoped to one record by
' seven key values that add_keys binds to every statement. dg_name_show lists the attachments
' (without their bytes) in GridEX1, ButtonX14 reads a chosen file and inserts it under the next
' id, and ButtonX17 deletes the selected one. Nomayesh writes the attachments to a temp folder and
' opens the selected file from there; on closing, FormClosing reads those temp files back and
' saves their bytes over the stored rows, so edits made in an opened file are kept. Every place
' that touches a temp file builds the same name from t1, id, name_file and format.
Option Compare Text
Imports System.Data.SqlClient
Imports System.IO
Imports System.Drawing.Image
Imports Janus.Windows.GridEX
Imports System.Threading.Thread
Public Class Form_zamayemD1
    ''' <summary>
    ''' Holds the rows last loaded by Nomayesh (name_file, name, format, id); FormClosing indexes it
    ''' by grid row position, and if Nomayesh never ran it has no rows.
    ''' </summary>
    Dim dt As New DataTable

    ''' <summary>
    ''' Val turns t1 and id_salmali into numbers (non-numeric text gives 0), and the five code
    ''' values fall back to an empty string, so no key parameter is left as Nothing.
    ''' </summary>
    Private Sub add_keys(ByVal com As SqlClient.SqlCommand)
        com.Parameters.AddWithValue("@code_s", Val(Form_Kh_Daryaft2.t1.Text))
        com.Parameters.AddWithValue("@salmali", Val(id_salmali))
        com.Parameters.AddWithValue("@code_a", If(code_a, ""))
        com.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        com.Parameters.AddWithValue("@code_b", If(code_b, ""))
        com.Parameters.AddWithValue("@code_da", If(code_da, ""))
        com.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
    End Sub

    ''' <summary>
    ''' Only the seven key parameters are bound, so every query passed here must use exactly those
    ''' placeholders and no others.
    ''' </summary>
    Private Function fill_qry(ByVal sql As String) As DataTable
        Dim com As New SqlClient.SqlCommand
        com.Connection = ClsFunction.setcon()
        com.CommandText = sql
        add_keys(com)
        Dim table As New DataTable
        Dim da As New SqlClient.SqlDataAdapter(com)
        da.Fill(table)
        Return table
    End Function

    ''' <summary>
    ''' Save-back step: for each grid row it reads the temp copy and updates the row with that id. A
    ''' missing file, an empty dt (the indexing throws inside the Try) or a failed update skips that
    ''' row silently.
    ''' </summary>
    Private Sub Form_zamayem_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        For i As Integer = 0 To GridEX1.RowCount - 1
            Dim item As Byte()
            Try
                ' Name pattern buffer\temp\code\<t1> - <id> - <name_file>.<format>; for example t1
                ' "12", id 3, name_file "scan", format "pdf" gives "...\12 - 3 - scan.pdf".
                item = System.IO.File.ReadAllBytes(buffer + "\temp\" + code + "\" + Form_Kh_Daryaft2.t1.Text + " - " + Trim(dt.Rows(i).Item(3).ToString()) + " - " + Trim(dt.Rows(i).Item(0).ToString()) + "." + Trim(dt.Rows(i).Item(2).ToString()))
            Catch ex As Exception
                Continue For
            End Try
            Dim com As New SqlClient.SqlCommand
            com.Connection = ClsFunction.setcon()
            com.CommandText = "update daryaftzamayem set name=@name where code_s =@code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and id=@id "
            add_keys(com)
            ' Column 3 of dt is id, matching the select order in Nomayesh.
            com.Parameters.AddWithValue("@id", Val(dt.Rows(i).Item(3).ToString()))
            com.Parameters.AddWithValue("@name", item)
            Try
                com.ExecuteNonQuery()
            Catch ex As Exception
                Continue For
            End Try

        Next
    End Sub
    ''' <summary>
    ''' Closing this way still runs FormClosing, so temp copies are saved back.
    ''' </summary>
    Private Sub Form_zamayem_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Sub Nomayesh()
        Try
            ' With an empty grid CurrentRow is Nothing, so this line throws and the Catch shows
            ' the same message. Or evaluates both sides.
            If (Not GridEX1.CurrentRow.Selected) Or GridEX1.CurrentRow.RowIndex < 0 Then
                ShowMessage(1, "فایل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch ex As Exception
            ShowMessage(1, "فایل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        ' Loads every attachment with its bytes, not just the selected one, so the save-back on
        ' closing has a temp file for each row.
        dt = fill_qry("select name_file,name,format,id from daryaftzamayem where code_s =@code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")
        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                ' Existing files are not rewritten, so a copy the user already edited keeps its
                ' changes until the form closes.
                If Not File.Exists(buffer + "\temp\" + code + "\" + Form_Kh_Daryaft2.t1.Text + " - " + Trim(dt.Rows(i).Item(3).ToString()) + " - " + Trim(dt.Rows(i).Item(0).ToString()) + "." + Trim(dt.Rows(i).Item(2).ToString())) Then
                    Try
                        File.WriteAllBytes(buffer + "\temp\" + code + "\" + Form_Kh_Daryaft2.t1.Text + " - " + Trim(dt.Rows(i).Item(3).ToString()) + " - " + Trim(dt.Rows(i).Item(0).ToString()) + "." + Trim(dt.Rows(i).Item(2).ToString()), dt.Rows(i).Item(1))
                    Catch ex As Exception
                        Continue For
                    End Try

                End If
            Next
            Try
                ' Grid cells 2, 0 and 1 are id, name_file and format as bound in dg_name_show,
                ' which rebuilds the name written above. The file opens with its associated
                ' program, and failures are ignored.
                System.Diagnostics.Process.Start(buffer + "\temp\" + code + "\" + Form_Kh_Daryaft2.t1.Text + " - " + Trim(GridEX1.CurrentRow.Cells(2).Value.ToString()) + " - " + Trim(GridEX1.CurrentRow.Cells(0).Value.ToString()) + "." + Trim(GridEX1.CurrentRow.Cells(1).Value.ToString()))
            Catch ex As Exception
            End Try
        Else

        End If
    End Sub
    Private Sub ButtonX6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX6.Click
        Nomayesh()

    End Sub

    Private Sub ButtonX14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX14.Click

        Try
            OpenFileDialog1.FileName = ""
        Catch ex As Exception

        End Try
        With Me.OpenFileDialog1

            .Filter = "All(*.jpegs;*,pdf;*.xls;*.word;*.dat)|*.xls;*.xlsx;*.docx;*.doc;*.pdf;*.dat;*.jpg|All Files (*.*)|*.*"
            .FilterIndex = 1
            .Title = "مسیر و فایل مورد نظر را انتخاب نمائید"
        End With
        If Me.OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' Files over 150,000,000 bytes are refused before any bytes are read.
            If ClsFunction.GetFileSize(OpenFileDialog1.FileName) > 150000000 Then
                ShowMessage(1, "حجم فایل فوق بیشتر از 150 مگا بایت می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' MAX(id) always returns one row, NULL when nothing is stored; ToString gives an empty
            ' string and Val gives 0, so the first file gets id 1. With ids 1 to 4 stored, the new
            ' id is 5.
            Dim max As Integer = 1
            ' This local dt hides the field, so Nomayesh's loaded rows are not replaced.
            Dim dt As New DataTable
            dt = fill_qry(" select max(id) from daryaftzamayem where code_s =@code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")

            If dt.Rows.Count > 0 Then max = Val(dt.Rows(0).Item(0).ToString()) + 1

            Dim bytes As Byte()
            Try
                bytes = System.IO.File.ReadAllBytes(OpenFileDialog1.FileName)
            Catch ex As Exception
                ShowMessage(1, "لطفا فایل مناسب را انتخاب کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            Dim com As New SqlClient.SqlCommand
            com.Connection = ClsFunction.setcon()
            com.CommandText = "insert into daryaftzamayem ( salmali, code_s, code_a, code_sh, code_b, code_da, code_dy, name, name_file, id, format, size)values( @salmali, @code_s, @code_a, @code_sh, @code_b, @code_da, @code_dy, @name, @name_file, @id, @format, @size)"
            add_keys(com)
            com.Parameters.AddWithValue("@name", bytes)
            com.Parameters.AddWithValue("@name_file", System.IO.Path.GetFileNameWithoutExtension(OpenFileDialog1.FileName))
            com.Parameters.AddWithValue("@id", max)
            ' The extension is stored without its dot: "report.PDF" gives "PDF", and the temp name
            ' adds the dot back.
            com.Parameters.AddWithValue("@format", Replace(System.IO.Path.GetExtension(OpenFileDialog1.FileName), ".", ""))
            com.Parameters.AddWithValue("@size", ClsFunction.GetFileSize(OpenFileDialog1.FileName))
            ' Unlike the save-back, a failure here is not caught and the list is not refreshed.
            com.ExecuteNonQuery()
            dg_name_show()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from id, format and name_file ordered by id, leaving the bytes out; called
    ''' after every insert and delete.
    ''' </summary>
    Sub dg_name_show()
        Dim dt As New DataTable
        dt = fill_qry(" select id,format,name_file from daryaftzamayem where code_s =@code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy order by id")
        Try
            GridEX1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        Me.GridEX1.DataSource = dt
        With GridEX1.RootTable
            .AllowEdit = InheritableBoolean.False
            ' Grid columns 0, 1 and 2 map to name_file, format and id; Nomayesh and ButtonX17 read
            ' cells by these positions.
            .Columns(0).DataMember = "name_file"
            .Columns(1).DataMember = "format"
            .Columns(2).DataMember = "id"

        End With
        Try
            GridEX1.Row = -3
        Catch ex As Exception

        End Try

    End Sub
    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        Frm_scand.ShowDialog()
        Frm_scand.Dispose()
    End Sub

    ''' <summary>
    ''' Same selection guard as Nomayesh, then a confirmation, then removal of the temp copy and the
    ''' stored row.
    ''' </summary>
    Private Sub ButtonX17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX17.Click
        Try
            If (Not GridEX1.CurrentRow.Selected) Or GridEX1.CurrentRow.RowIndex < 0 Then
                ShowMessage(1, "فایل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch ex As Exception
            ShowMessage(1, "فایل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        If ShowMessage(1, "آیا می خواهید فایل مورد نظر حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        Else
            Try
                ' The temp copy exists only if the file was opened this session, so a failed
                ' delete is ignored.
                Kill(buffer & "\temp\" & code & "\" & Form_Kh_Daryaft2.t1.Text & " - " & Trim(GridEX1.CurrentRow.Cells(2).Value.ToString()) & " - " & Trim(GridEX1.CurrentRow.Cells(0).Value.ToString()) & "." & Trim(GridEX1.CurrentRow.Cells(1).Value.ToString()))
            Catch ex As Exception

            End Try
            Dim com As New SqlClient.SqlCommand
            com.Connection = ClsFunction.setcon()
            com.CommandText = "delete  from daryaftzamayem where code_s =@code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and id=@id "
            add_keys(com)
            ' Cell 2 holds the id, which together with the seven keys picks exactly one row.
            com.Parameters.AddWithValue("@id", Val(GridEX1.CurrentRow.Cells(2).Value.ToString()))
            com.ExecuteNonQuery()
            dg_name_show()
        End If
    End Sub

    Private Sub PanelEx1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanelEx1.Click

    End Sub

    Private Sub Form_zamayem_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            IO.Directory.CreateDirectory(System.AppDomain.CurrentDomain.BaseDirectory & "temp\" & code & "\" + code)
        Catch ex As Exception

        End Try
        Try
            ' Clears copies left from an earlier session so Nomayesh rewrites them from the stored
            ' bytes; an empty folder raises an error that is ignored.
            Kill(buffer & "\temp\" & code & "\*.*")
        Catch ex As Exception

        End Try

        ' The list is loaded only after the folder has been cleared.
        dg_name_show()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Double-clicking a row opens it the same way as ButtonX6.
    ''' </summary>
    Private Sub GridEX1_RowDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs) Handles GridEX1.RowDoubleClick
        Nomayesh()

    End Sub
End Class
