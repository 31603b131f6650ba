' Manages file attachments stored as binary rows of the zamayem table, each matched on Noe,
' code_s, id_salmali and code_a through code_dy. dg_name_show binds a filtered list to GridEX1 and
' runs again after every add, delete or filter change. Adding reads files from disk and inserts
' them, and can also copy them to other dehyari entries. Opening (Nomayesh) writes every stored
' blob for the key into a per-user temp folder and launches the selected one. The dt field links
' opening to closing: FormClosing reads those temp files back by the same names and writes their
' bytes over the stored rows.
Option Compare Text
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO
Imports ClsFunExcel
Imports Janus.Windows.GridEX
Imports System.Math
Imports System.Data
Imports calriro.ClsFunction
Imports System.Runtime.InteropServices
Public Class Form_zamayemS1

    ''' <summary>
    ''' Noe and code_s are public and default to "0". Every query, insert and update in this form
    ''' filters on them, so they must hold the intended values before the form is shown.
    ''' </summary>
    Public Noe As String = "0"
    Public code_s As String = "0"
    ''' <summary>
    ''' Filled only by Nomayesh with name_file, name, format and id (columns 0 to 3), and read by
    ''' FormClosing to rebuild the temp file names. It stays empty until a file has been opened.
    ''' </summary>
    Dim dt As New DataTable

    ''' <summary>
    ''' Writes edited copies back. For each grid row index it reads the temp file "&lt;id&gt; -
    ''' &lt;name_file&gt;.&lt;format&gt;" and puts its bytes into the name column of the row with
    ''' that id. For example, id 3, name_file plan and format pdf give "3 - plan.pdf".
    ''' </summary>
    Private Sub Form_zamayem_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        For i As Integer = 0 To GridEX1.RowCount - 1 Step 1
            Dim y As Byte()
            ' Any failure while building the path or reading skips the row. This includes an index
            ' past dt's rows or a file that was never extracted, so with an empty dt nothing is
            ' written.
            Try
                y = File.ReadAllBytes(buffer & "\temp\" & code & "\" & Trim(dt.Rows(i).Item(3).ToString()) & " - " & Trim(dt.Rows(i).Item(0).ToString()) & "." & Trim(dt.Rows(i).Item(2).ToString()))
            Catch ex As Exception
                Continue For
            End Try
            Dim cmd As New SqlCommand
            ' Each row gets its own connection from setconImage. Update errors are ignored so
            ' closing always completes.
            cmd.Connection = ClsFunction.setconImage()
            cmd.CommandText = "update zamayem set name=@name where  Noe=@Noe  and code_s =@code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and id=@id "
            ' The id comes from dt column 3, the same value used in the file name, so the update
            ' targets the row the file was extracted from.
            Dim rowId As Double = Val(dt.Rows(i).Item(3).ToString())
            cmd.Parameters.AddWithValue("@name", y)
            cmd.Parameters.AddWithValue("@Noe", Noe)
            cmd.Parameters.AddWithValue("@code_s", Val(code_s))
            cmd.Parameters.AddWithValue("@salmali", Val(id_salmali))
            cmd.Parameters.AddWithValue("@code_a", code_a)
            cmd.Parameters.AddWithValue("@code_sh", code_sh)
            cmd.Parameters.AddWithValue("@code_b", code_b)
            cmd.Parameters.AddWithValue("@code_da", code_da)
            cmd.Parameters.AddWithValue("@code_dy", code_dy)
            cmd.Parameters.AddWithValue("@id", rowId)
            Try
                cmd.ExecuteNonQuery()

            Catch ex As Exception
            End Try
        Next
    End Sub

    Private Sub Form_zamayem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form, which runs the write-back in FormClosing.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' Opens the grid's current file. It first requires a selected row; if CurrentRow is Nothing,
    ''' the property access throws and the catch shows the same error.
    ''' </summary>
    Private Sub Nomayesh()
        Try
            If GridEX1.CurrentRow.Selected = False Or GridEX1.CurrentRow.RowIndex < 0 Then
                Pmsgbox.ShowMessage(1, "فایل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "فایل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End Try

        ' Loads every row for the key without a Del filter, so rows already marked deleted are
        ' extracted too. The column order here is what FormClosing indexes into dt.
        dt = objDbfunctions.FunQryImage("select name_file,name,format,id from zamayem  where  Noe='" & Noe & "'  and  code_s =" & Val(code_s) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
        If dt.Rows.Count > 0 Then

            For i As Integer = 0 To dt.Rows.Count - 1
                ' Only missing files are written, so a copy already opened and edited in this
                ' session is not overwritten by the stored version before FormClosing saves it.
                If System.IO.File.Exists(buffer & "\temp\" & code & "\" & Trim(dt.Rows(i).Item(3).ToString()) & " - " & Trim(dt.Rows(i).Item(0).ToString()) & "." & Trim(dt.Rows(i).Item(2).ToString())) = False Then
                    Try
                        System.IO.File.WriteAllBytes(buffer & "\temp\" & code & "\" & Trim(dt.Rows(i).Item(3).ToString()) & " - " & Trim(dt.Rows(i).Item(0).ToString()) & "." & Trim(dt.Rows(i).Item(2).ToString()), dt.Rows(i).Item(1))
                    Catch ex As Exception

                    End Try
                End If
            Next
            Try

                ' Grid cells 2, 0 and 1 hold id, name_file and format (bound in dg_name_show),
                ' which gives the same name as the extracted file. Process.Start opens it with the
                ' program registered for its extension, and any launch error is ignored.
                System.Diagnostics.Process.Start(buffer & "\temp\" & code & "\" & Trim(GridEX1.CurrentRow.Cells.Item(2).Value.ToString()) & " - " & Trim(GridEX1.CurrentRow.Cells.Item(0).Value.ToString()) & "." & Trim(GridEX1.CurrentRow.Cells.Item(1).Value.ToString()))

            Catch ex As Exception

            End Try
        Else


        End If
    End Sub

    Private Sub ButtonX6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonX6.Click
        Nomayesh()
    End Sub

    ''' <summary>
    ''' Uploads the chosen files as new rows for the current key. When CheckBox1 is checked, it also
    ''' inserts a copy under other dehyari entries.
    ''' </summary>
    Private Sub ButtonX14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonX14.Click
        Try
            OpenFileDialog1.FileName = ""
        Catch ex As Exception

        End Try
        With OpenFileDialog1
            .Filter = "All(*.jpegs;*,pdf;*.xls;*.word;*.dat)|*.xls;*.xlsx;*.docx;*.doc;*.pdf;*.dat;*.jpg|All Files (*.*)|*.*"
            ' FilterIndex is one-based, so 2 preselects the second pair, All Files.
            .FilterIndex = 2
            .Title = "مسیر و فایل مورد نظر را انتخاب نمائید"
        End With
        Dim fensaro_All_dt As New DataTable

        If CheckBox1.Checked = True Then
            ' Lists the other registered dehyari rows (sabt = '1'), excluding the current code_dy.
            ' When the box is unchecked, this table stays empty and the copy loop below does
            ' nothing.
            fensaro_All_dt = objDbfunctions.FunQry("SELECT         code_a, code_sh, code_b, code_da, code_dy  FROM            dehyari   WHERE   code_dy<>'" & code_dy & "'  and     (sabt = '1') ", DataType.DataTable)
        End If

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            If OpenFileDialog1.FileNames.Length > 0 Then
                For i As Integer = 0 To OpenFileDialog1.FileNames.Length - 1
                    ' Files whose GetFileSize exceeds 150000000 are reported and skipped, and the
                    ' loop moves on to the next file.
                    If ClsFunction.GetFileSize(OpenFileDialog1.FileNames(i)) > 150000000 Then
                        Pmsgbox.ShowMessage(1, "حجم فایل فوق بیشتر از 150 مگا بایت می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Else
                        Dim idp As Integer = 1
                        Dim dt As New DataTable
                        ' The next id is max(id)+1 for this key. With no rows, MAX still returns
                        ' one NULL row, whose text is empty and Val gives 0, so the first file
                        ' gets id 1. With ids 1, 2 and 4, the next id is 5.
                        dt = objDbfunctions.FunQryImage(" select max(id) from zamayem where  Noe='" & Noe & "'  and  code_s =" & Val(code_s) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                        If dt.Rows.Count > 0 Then
                            idp = Val(dt.Rows(0).Item(0).ToString()) + 1
                        End If
                        Dim y As Byte()
                        Try
                            y = IO.File.ReadAllBytes(OpenFileDialog1.FileNames(i))
                        Catch ex As Exception
                            Pmsgbox.ShowMessage(1, "لطفا فایل مناسب را انتخاب کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            ' For an unreadable file, jumps past both inserts to the end of this
                            ' file's branch and continues with the next file.
                            GoTo zzz
                        End Try
                        Dim cmd As New SqlCommand
                        cmd.Connection = ClsFunction.setconImage()
                        cmd.CommandText = "insert into zamayem ( IdKarbar,salmali, code_s, code_a, code_sh, code_b, code_da, code_dy, name, name_file, id, format, size,Noe,dateSabt)values( @IdKarbar,@salmali, @code_s, @code_a, @code_sh, @code_b, @code_da, @code_dy, @name, @name_file, @id, @format, @size,@Noe,@dateSabt)"
                        cmd.Parameters.AddWithValue("@IdKarbar", code)
                        cmd.Parameters.AddWithValue("@salmali", id_salmali)
                        cmd.Parameters.AddWithValue("@code_s", Val(code_s))

                        cmd.Parameters.AddWithValue("@code_a", code_a)
                        cmd.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd.Parameters.AddWithValue("@code_b", code_b)
                        cmd.Parameters.AddWithValue("@code_da", code_da)
                        cmd.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd.Parameters.AddWithValue("@name", y)
                        cmd.Parameters.AddWithValue("@name_file", Path.GetFileNameWithoutExtension(OpenFileDialog1.FileNames(i)))
                        cmd.Parameters.AddWithValue("@id", idp)
                        ' The format column holds the extension without its dot, e.g. ".pdf"
                        ' becomes "pdf". This matches how Nomayesh and FormClosing rebuild file
                        ' names.
                        cmd.Parameters.AddWithValue("@format", Replace(IO.Path.GetExtension(OpenFileDialog1.FileNames(i)), ".", "", 1, , CompareMethod.Text))
                        cmd.Parameters.AddWithValue("@size", ClsFunction.GetFileSize(OpenFileDialog1.FileNames(i)))
                        cmd.Parameters.AddWithValue("@Noe", Noe)
                        cmd.Parameters.AddWithValue("@dateSabt", Fensaro.set_data.date_roze)
                        ' An error from this insert is not caught here, so it leaves the handler
                        ' before the remaining files and the grid refresh.
                        cmd.ExecuteNonQuery()
                        If fensaro_All_dt.Rows.Count > 0 Then
                            For rowct As Integer = 0 To fensaro_All_dt.Rows.Count - 1
                                Dim max_sanad As New DataTable
                                Dim max_id As New DataTable

                                ' For each target, takes the highest code_s and salmali in sanad1.
                                ' The salmali must belong to a sal_mali row starting on
                                ' set_data.salmali & "/01/01".
                                max_sanad = objDbfunctions.FunQry("select max(code_s),max(salmali) from sanad1 where code_da='" & fensaro_All_dt.Rows(rowct).Item("code_da").ToString.Trim & "' and code_dy='" & fensaro_All_dt.Rows(rowct).Item("code_dy").ToString.Trim & "' and  salmali in(select code from sal_mali  where code_da='" & fensaro_All_dt.Rows(rowct).Item("code_da").ToString & "' and code_dy='" & fensaro_All_dt.Rows(rowct).Item("code_dy").ToString & "' and shoro='" & set_data.salmali & "/01/01') ", DataType.DataTable)
                                If max_sanad.Rows.Count > 0 Then
                                    ' When no sanad1 row matches, MAX gives NULL, Val gives 0 and
                                    ' the copy is skipped. For example, a target with code_s
                                    ' values 7 and 12 receives the copy under code_s 12.
                                    If Val(max_sanad.Rows(0).Item(0).ToString.Trim) > 0 Then

                                        Dim idv As Integer = 1
                                        ' The copy's id is numbered separately for each target,
                                        ' counted on Noe, code_s, salmali, code_da and code_dy.
                                        max_id = objDbfunctions.FunQryImage(" select max(id) from zamayem where  Noe='" & Noe & "'  and  code_s =" & max_sanad.Rows(0).Item(0).ToString.Trim & " and salmali=" & max_sanad.Rows(0).Item(1).ToString.Trim & " and code_da='" & fensaro_All_dt.Rows(rowct).Item("code_da").ToString() & "' and code_dy='" & fensaro_All_dt.Rows(rowct).Item("code_dy").ToString() & "' ", DataType.DataTable)
                                        If max_id.Rows.Count > 0 Then
                                            idv = Val(max_id.Rows(0).Item(0).ToString()) + 1
                                        End If
                                        Dim cmdv As New SqlCommand
                                        cmdv.Connection = ClsFunction.setconImage()
                                        cmdv.CommandText = "insert into zamayem ( IdKarbar,salmali, code_s, code_a, code_sh, code_b, code_da, code_dy, name, name_file, id, format, size,Noe,dateSabt)values( @IdKarbar,@salmali, @code_s, @code_a, @code_sh, @code_b, @code_da, @code_dy, @name, @name_file, @id, @format, @size,@Noe,@dateSabt)"
                                        cmdv.Parameters.AddWithValue("@IdKarbar", code)
                                        cmdv.Parameters.AddWithValue("@salmali", Val(max_sanad.Rows(0).Item(1).ToString.Trim))
                                        cmdv.Parameters.AddWithValue("@code_s", Val(max_sanad.Rows(0).Item(0).ToString.Trim))
                                        cmdv.Parameters.AddWithValue("@code_a", fensaro_All_dt.Rows(rowct).Item("code_a").ToString())
                                        cmdv.Parameters.AddWithValue("@code_sh", fensaro_All_dt.Rows(rowct).Item("code_sh").ToString())
                                        cmdv.Parameters.AddWithValue("@code_b", fensaro_All_dt.Rows(rowct).Item("code_b").ToString())
                                        cmdv.Parameters.AddWithValue("@code_da", fensaro_All_dt.Rows(rowct).Item("code_da").ToString())
                                        cmdv.Parameters.AddWithValue("@code_dy", fensaro_All_dt.Rows(rowct).Item("code_dy").ToString())
                                        ' The copy reuses the bytes, name and format of the main
                                        ' insert, so each source file is read only once.
                                        cmdv.Parameters.AddWithValue("@name", y)
                                        cmdv.Parameters.AddWithValue("@name_file", Path.GetFileNameWithoutExtension(OpenFileDialog1.FileNames(i)))
                                        cmdv.Parameters.AddWithValue("@id", idv)

                                        cmdv.Parameters.AddWithValue("@format", Replace(IO.Path.GetExtension(OpenFileDialog1.FileNames(i)), ".", "", 1, , CompareMethod.Text))
                                        cmdv.Parameters.AddWithValue("@size", ClsFunction.GetFileSize(OpenFileDialog1.FileNames(i)))
                                        cmdv.Parameters.AddWithValue("@Noe", Noe)
                                        cmdv.Parameters.AddWithValue("@dateSabt", Fensaro.set_data.date_roze)
                                        Try
                                            ' Copy failures are ignored, so one failing target
                                            ' does not stop the rest.
                                            cmdv.ExecuteNonQuery()
                                        Catch ez As Exception
                                        End Try
                                    End If

                                End If
                            Next

                        End If

zzz:
                    End If


                Next

                ' Rebinds the grid once, after all chosen files are processed.
                dg_name_show()

            End If
        End If

    End Sub

    ''' <summary>
    ''' Refreshes GridEX1 from zamayem for the current key, ordered by id. ComboBox1 chooses the
    ''' rows: index 0 shows only active rows (Del=0) and hides deletion columns 5 and 6. Index 1
    ''' shows only deleted rows, and any other index shows both; in both cases those columns are
    ''' visible.
    ''' </summary>
    Sub dg_name_show()

        Dim dtk As New DataTable
        Dim dell As String = ""
        If ComboBox1.SelectedIndex = 0 Then
            dell = " and Del=0 "
            GridEX1.RootTable.Columns(5).Visible = False
            GridEX1.RootTable.Columns(6).Visible = False

        Else
            GridEX1.RootTable.Columns(5).Visible = True
            GridEX1.RootTable.Columns(6).Visible = True

        End If
        If ComboBox1.SelectedIndex = 1 Then
            dell = " and Del=1 "
        End If



        ' The uploader and deleter names come from correlated top(1) lookups in User_Sys, in the
        ' database named by con_Sys.Database, matched on IdKarbar and IdKarbarDel.
        dtk = objDbfunctions.FunQryImage(" select id,format,name_file,(select top(1)  name from   " & Fensaro.set_data.con_Sys.Database & ".dbo.User_Sys  where code= zamayem.IdKarbar) as name_karbar,(select top(1)  name from   " & Fensaro.set_data.con_Sys.Database & ".dbo.User_Sys  where code= zamayem.IdKarbarDel) as name_karbardel,dateSabt,dateDel   from zamayem where        Noe='" & Noe & "' " & dell & "  and  code_s =" & Val(code_s) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by id", DataType.DataTable)
        Try
            ' If clearing the old binding throws, the method returns and the grid keeps its
            ' previous contents.
            GridEX1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try

        GridEX1.DataSource = dtk
        GridEX1.RootTable.AllowEdit() = InheritableBoolean.False
        ' These column positions are relied on elsewhere: Nomayesh and the delete handler read id
        ' from cell 2, name_file from cell 0 and format from cell 1.
        GridEX1.RootTable.Columns(0).DataMember = "name_file"
        GridEX1.RootTable.Columns(1).DataMember = "format"
        GridEX1.RootTable.Columns(2).DataMember = "id"
        GridEX1.RootTable.Columns(3).DataMember = "name_karbar"
        GridEX1.RootTable.Columns(4).DataMember = "dateSabt"
        GridEX1.RootTable.Columns(5).DataMember = "name_karbardel"
        GridEX1.RootTable.Columns(6).DataMember = "dateDel"
        Try
            GridEX1.Row = -3
            ' Clearing the sort keys keeps the grid in the query's id order. Errors from these
            ' settings are ignored.
            GridEX1.RootTable.SortKeys.Clear()
        Catch ex As Exception
        End Try


    End Sub

    Private Sub ButtonX4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonX4.Click

        ' A form closed after ShowDialog is hidden, not disposed, so it is disposed here
        ' explicitly.
        Frm_scan1.ShowDialog()
        Frm_scan1.Dispose()

    End Sub


    ''' <summary>
    ''' Marks the selected file deleted after a Yes/No confirmation; only a No answer stops it.
    ''' </summary>
    Private Sub ButtonX17_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonX17.Click
        Try
            If GridEX1.CurrentRow.Selected = False Or GridEX1.CurrentRow.RowIndex < 0 Then

                Pmsgbox.ShowMessage(1, "فایل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Sub
            End If

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "فایل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End Try

        If Pmsgbox.ShowMessage(1, "آیا می خواهید فایل مورد نظر حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Try
            ' Removes a local file with the same "<id> - <name_file>.<format>" name under
            ' buffer\Wallpaper. Errors, such as the file not existing, are ignored.
            Kill(buffer & "\Wallpaper\" & Trim(GridEX1.CurrentRow.Cells.Item(2).Value.ToString()) & " - " & Trim(GridEX1.CurrentRow.Cells.Item(0).Value.ToString()) & "." & Trim(GridEX1.CurrentRow.Cells.Item(1).Value.ToString()))

        Catch ex As Exception

        End Try

        ' The row is kept but flagged: Del=1, plus the deleting user and date. After this it
        ' appears only under the ComboBox1 choices that do not filter on Del=0.
        objDbfunctions.FunQryImage("update    zamayem  set IdKarbarDel='" & code & "',  Del=1,dateDel='" & Fensaro.set_data.date_roze & "'  where      Noe='" & Noe & "'  and code_s =" & Val(code_s) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and id=" & Val(GridEX1.CurrentRow.Cells.Item(2).Value.ToString()) & " ", DataType.DataTable)


        ' With the default filter, the flagged row drops out of the grid.
        dg_name_show()

    End Sub

    Private Sub PanelEx1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanelEx1.Click

    End Sub

    Private Sub Form_zamayemS1_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' CheckBox1, which turns on copying uploads to other dehyari entries, is hidden unless
        ' NoeMali is 3.
        If NoeMali <> 3 Then
            CheckBox1.Visible = False
        End If

    End Sub

    Private Sub Form_zamayem_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Setting the index raises SelectedIndexChanged only if the index actually changes. The
        ' explicit dg_name_show call below covers the case where it was already 0.
        ComboBox1.SelectedIndex = 0
        Try
            ' Creating temp\code\code also creates the temp\code folder. Failures are ignored.
            System.IO.Directory.CreateDirectory(AppDomain.CurrentDomain.BaseDirectory & "temp\" & code & "\" & code & "")
        Catch ex As Exception

        End Try
        Try

            ' Deletes files left directly in temp\code, but not subfolders. An error, such as no
            ' matching files, is ignored.
            Kill(AppDomain.CurrentDomain.BaseDirectory & "temp\" & code & "\*.*")
        Catch ex As Exception

        End Try

        dg_name_show()
        ' When either calling form is in this state, upload, scan and delete are disabled, leaving
        ' only viewing.
        If Form_sanad_ha1a.Visible = True Then
            If Form_sanad_ha1a.CheckBox2.Checked = True Then
                Me.ButtonX14.Enabled = False
                Me.ButtonX4.Enabled = False
                Me.ButtonX17.Enabled = False
            End If
        End If
        If Form_sorataglam2.Visible = True Then
            If Val(Form_sorataglam2.t4.Text) > 0 Then
                Me.ButtonX14.Enabled = False
                Me.ButtonX4.Enabled = False
                Me.ButtonX17.Enabled = False
            End If
        End If

    End Sub


    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' A double-click opens the row the same way ButtonX6 does.
    ''' </summary>
    Private Sub GridEX1_RowDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs) Handles GridEX1.RowDoubleClick
        Nomayesh()

    End Sub

    ''' <summary>
    ''' Changing the Del filter reloads the grid.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        dg_name_show()
    End Sub
End Class
