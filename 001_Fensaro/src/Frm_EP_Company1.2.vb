' Manages company records held in the system database's shercat table and lets the user pick one
' as the active company. The grid selection is copied into t0 as the company id, and delete, edite
' and entakhab all read t0 and re-check shercat before acting. The sabt and flag columns decide
' through set_sabt which toolbar buttons are on, and delete and edite exit at once when their
' button is off. edit_mode stops grid clicks from changing t0 while a record is open for editing.
' Deletion runs in a fixed order (backup, leave the database, remove rows, drop the database,
' delete files), and entakhab rebuilds the shared set_data connections for the chosen company.
Option Compare Text
Imports System.IO
Imports System.Data.SqlClient

Partial Public Class Frm_EP_Company1
    Inherits Frm_paye

#Region "   00 Delete"
    ''' <summary>
    ''' Removes the selected company: its address rows, its shercat row, its SQL Server database and
    ''' its data folder. Each step runs only if the step before it did not exit.
    ''' </summary>
    Private Sub delete()
        If DeleteToolStripButton.Enabled = False Then Exit Sub
        Dim dt As New DataTable
        dt = New DataTable
        ' Deletion is refused while any other user (a CodeKarbar other than the one logged in) has
        ' a FrmFlagShow row for Frm_main.
        dt = modPublic.objDbfunctions.FunQry_Sys(" select * from FrmFlagShow where FrmName='Frm_main'  and   CodeKarbar <>'" & SqlLiteral(Frm_vorod.t1.Text.Trim) & "'  ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Dim karbaran As String, k2 As Integer
            karbaran = ""
            ' Builds the user list with " / " between names, so rows A and B give "A / B".
            For k2 = 0 To dt.Rows.Count - 1
                If k2 = 0 Then
                    karbaran = Trim(dt.Rows(k2)("NameKarbar").ToString)
                Else
                    karbaran = karbaran & " / " & Trim(dt.Rows(k2)("NameKarbar").ToString)
                End If
            Next
            PmsgBox.ShowMessage(1, "نرم افزار فوق توسط کاربر " & karbaran & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Trim(t0.Text) = "" Then
            PmsgBox.ShowMessage(1, "لطفا شرکت مورد نظر را انتخاب نمائید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
        Else
            dt = New DataTable
            ' Val turns the id text into a number: "12" gives 12, and non-numeric text gives 0,
            ' which matches no row.
            dt = modPublic.objDbfunctions.FunQry_Sys("select name from shercat  where id= '" & Val(t0.Text) & "' ", DataType.DataTable)
            If dt.Rows.Count < 1 Then
                PmsgBox.ShowMessage(1, "شرکت مورد نظر موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                reset()
            Else
                If PmsgBox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
                Try
                    Dim command As SqlCommand
                    Dim coms As String = ""
                    ' Picks the backup folder: backup_dataMali for one particular name_shercat
                    ' value and backup_data for all others. Under Option Compare Text the equality
                    ' test ignores case, so the server check is true only when ServerHost differs
                    ' from this machine's name; then a UNC share on that host is used, and
                    ' otherwise the local Frm_vorod.buffer path.
                    If set_data.name_shercat = "شهرداری lanronor" Then
                        If ServerHost() = My.Computer.Name = False Then
                            ' The file name is the database name, then characters 1–4, 6–7 and
                            ' 9–10 of date_roze joined by underscores (so the characters at
                            ' positions 5 and 8 are dropped), then hour, minute and second
                            ' separated by backticks.
                            coms = "Backup Database " & QuoteDbName(t2.Text.Trim) & " to Disk='" & SqlLiteral("\\" & ServerHost() & "\backup_dataMali\Sys\ DeleteShercat" & t2.Text & Mid(date_roze, 1, 4) & "_" & Mid(date_roze, 6, 2) & "_" & Mid(date_roze, 9, 2) & "-" & Frm_main.info.Hour & "`" & Frm_main.m & "`" & Frm_main.s & ".bak") & "'"
                        Else
                            coms = "Backup Database " & QuoteDbName(t2.Text.Trim) & " to Disk='" & SqlLiteral(Frm_vorod.buffer & "\backup_dataMali\Sys\DeleteShercat" & t2.Text & Mid(date_roze, 1, 4) & "_" & Mid(date_roze, 6, 2) & "_" & Mid(date_roze, 9, 2) & "-" & Frm_main.info.Hour & "`" & Frm_main.m & "`" & Frm_main.s & ".bak") & "'"
                        End If
                    Else
                        If ServerHost() = My.Computer.Name = False Then
                            coms = "Backup Database " & QuoteDbName(t2.Text.Trim) & " to Disk='" & SqlLiteral("\\" & ServerHost() & "\backup_data\Sys\ DeleteShercat" & t2.Text & Mid(date_roze, 1, 4) & "_" & Mid(date_roze, 6, 2) & "_" & Mid(date_roze, 9, 2) & "-" & Frm_main.info.Hour & "`" & Frm_main.m & "`" & Frm_main.s & ".bak") & "'"
                        Else
                            coms = "Backup Database " & QuoteDbName(t2.Text.Trim) & " to Disk='" & SqlLiteral(Frm_vorod.buffer & "\backup_data\Sys\ DeleteShercat" & t2.Text & Mid(date_roze, 1, 4) & "_" & Mid(date_roze, 6, 2) & "_" & Mid(date_roze, 9, 2) & "-" & Frm_main.info.Hour & "`" & Frm_main.m & "`" & Frm_main.s & ".bak") & "'"
                        End If
                    End If

                    ' The backup runs on set_data.con. Any failure shows a message and exits
                    ' before anything is deleted.
                    command = New SqlCommand(coms, set_data.con)
                    command.ExecuteNonQuery()
                Catch ex As Exception
                    PmsgBox.ShowMessage(1, "تهیه نسخه پشتیبان انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try


                Try
                    ' Switches con to master and closes it, so this connection no longer holds the
                    ' company database. DROP DATABASE fails while the database is in use. Errors
                    ' here are ignored.
                    set_data.con.ChangeDatabase("master")
                    set_data.con.Close()
                    set_data.con.Open()
                    set_data.con.Close()
                Catch ex1 As Exception
                End Try

                ' Address rows are removed before the company row they reference.
                modPublic.objDbfunctions.FunQry_Sys("delete Address_shercat  where id_shercat= '" & Val(t0.Text) & "' ", DataType.DataTable)
                modPublic.objDbfunctions.FunQry_Sys("delete shercat  where id= '" & Val(t0.Text) & "' ", DataType.DataTable)
                ' If the deleted company is the active one, the active id and the status label are
                ' cleared and its connection is closed.
                If modPublic.id_shercat = Val(t0.Text) Then
                    modPublic.id_shercat = 0
                    Frm_main.ToolStripStatusLabel19.Text = ""
                    Try
                        set_data.con.Close()
                    Catch ex As Exception

                    End Try
                End If
                ' When the grid holds a single row, the active company is cleared in the same way.
                If Me.DataGridView1.Rows.Count = 1 Then
                    modPublic.id_shercat = 0

                    Frm_main.ToolStripStatusLabel19.Text = ""
                    Try
                        set_data.con.Close()
                    Catch ex As Exception

                    End Try
                End If
                Try
                    ' The drop runs on con_Sys, not on the company connection. If it fails, the
                    ' shercat rows are already gone; the grid is reloaded and the method exits
                    ' before any files are touched.
                    Dim dropCommand As New SqlCommand("DROP DATABASE " & QuoteDbName(Trim(t2.Text)), set_data.con_Sys)
                    dropCommand.ExecuteNonQuery()
                Catch ex As Exception
                    PmsgBox.ShowMessage(1, "حذف بانک اطلاعاتی انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    db_show()
                    Exit Sub
                End Try
                Dim dataFiles As String
                ' Deletes every file in Data\<database name> and then the folder. Both errors are
                ' ignored, for example when the folder does not exist; Directory.Delete without
                ' the recursive flag also fails if subfolders remain.
                dataFiles = Frm_vorod.buffer & "\Data\" & t2.Text.Trim & "\*.*"
                Try
                    FileSystem.Kill(dataFiles)
                Catch ex As Exception

                End Try

                Try
                    Directory.Delete(Frm_vorod.buffer & "\Data\" & t2.Text.Trim)
                Catch ex As Exception

                End Try

                db_show()

                ' t0 ends empty, so set_sabt runs with Val("") = 0 and finds no row. That path
                ' enables the fields and Save, which leaves the form ready for a new company.
                t0.Text = "0"
                t0.Clear()
                t7.Clear()
                t8.Clear()
                c1.SelectedIndex = 0
                set_sabt()
                t1.Focus()
                edit_mode = False
                c2.SelectedIndex = 0
                c2.Enabled = False


            End If
        End If
    End Sub

    Private Sub DeleteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripButton.Click
        Call delete()
    End Sub
#End Region
#Region "   01"


    ''' <summary>
    ''' Enables or disables every input on this form and on Frm_EP_Address together, so the two
    ''' forms stay in the same editable state.
    ''' </summary>
    Private Sub data_set(ByVal enable As Boolean)

        t1.Enabled = enable : t2.Enabled = enable : t3.Enabled = enable : t4.Enabled = enable
        t5.Enabled = enable : t6.Enabled = enable : c1.Enabled = enable : c2.Enabled = enable
        TOS.Enabled = enable
        TSharstan.Enabled = enable
        TShahr.Enabled = enable
        Frm_EP_Address.t1.Enabled = enable
        Frm_EP_Address.t2.Enabled = enable
        Frm_EP_Address.t3.Enabled = enable
        Frm_EP_Address.t4.Enabled = enable
        Frm_EP_Address.t5.Enabled = enable
        Frm_EP_Address.t6.Enabled = enable
        Frm_EP_Address.t7.Enabled = enable
        Frm_EP_Address.t8.Enabled = enable
        Remove_picture.Enabled = enable
        Select_picture.Enabled = enable
        NameLatin.Enabled = enable
        ShenaseMaliyati.Enabled = enable
        KilidKhososi.Enabled = enable
        KilidOmomi.Enabled = enable

    End Sub

    ''' <summary>
    ''' Sets the toolbar from the stored row. If sabt is true the record is read-only with Edit and
    ''' New on. If flag is true it is read-only with only New on. If neither is set, or there is no
    ''' row, the fields and Save are enabled. Delete is always turned off here; only set_sabt_edit
    ''' turns it on.
    ''' </summary>
    Private Sub set_sabt()
        Dim dt As New DataTable
        dt = New DataTable
        dt = modPublic.objDbfunctions.FunQry_Sys("SELECT sabt,flag FROM shercat where id= '" & Val(t0.Text) & "' ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            edit_mode = False
            If dt.Rows(0).Item(0) = True Then


                data_set(False)
                SaveToolStripButton.Enabled = False
                EditToolStripButton.Enabled = True
                DeleteToolStripButton.Enabled = False
                NewToolStripButton.Enabled = True
            Else
                If dt.Rows(0).Item(1) = True Then
                    data_set(False)
                    SaveToolStripButton.Enabled = False
                    EditToolStripButton.Enabled = False
                    DeleteToolStripButton.Enabled = False
                    NewToolStripButton.Enabled = True

                Else
                    data_set(True)
                    SaveToolStripButton.Enabled = True
                    EditToolStripButton.Enabled = False
                    DeleteToolStripButton.Enabled = False
                    NewToolStripButton.Enabled = True


                End If
            End If



        Else
            edit_mode = False
            data_set(True)
            SaveToolStripButton.Enabled = True
            EditToolStripButton.Enabled = False
            DeleteToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Enters edit mode: fields and Save on, Delete on, New off. edit_mode then freezes t0 against
    ''' grid clicks and blocks entakhab.
    ''' </summary>
    Private Sub set_sabt_edit()
        edit_mode = True
        data_set(True)
        SaveToolStripButton.Enabled = True
        EditToolStripButton.Enabled = False
        DeleteToolStripButton.Enabled = True
        NewToolStripButton.Enabled = False

    End Sub
#End Region
#Region "   02 Edit"
    ''' <summary>
    ''' Opens the selected company for editing after checking that no one else holds it.
    ''' </summary>
    Private Sub edite()
        If EditToolStripButton.Enabled = False Then Exit Sub
        If Trim(t0.Text) = "" Then
            PmsgBox.ShowMessage(1, "لطفا شرکت مورد نظر را انتخاب نمائید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
        Else
            Dim dt As New DataTable
            dt = New DataTable
            dt = modPublic.objDbfunctions.FunQry_Sys("select flag from shercat  where id= '" & Val(t0.Text) & "' ", DataType.DataTable)
            If dt.Rows.Count < 1 Then
                PmsgBox.ShowMessage(1, "شرکت مورد نظر موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                reset()
            Else
                ' A set flag means another session has already opened this record with edite.
                If dt.Rows(0).Item(0) = True Then
                    PmsgBox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    t1.Focus()
                Else
                    If PmsgBox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
                    ' Clears sabt and sets flag, which marks the record as open. Other sessions'
                    ' edite calls are then refused and their set_sabt shows it read-only.
                    modPublic.objDbfunctions.FunQry_Sys("update shercat set sabt='0',flag='1'  where id= '" & Val(t0.Text) & "' ", DataType.DataTable)
                    set_sabt_edit()
                    ' t2 holds the database name that delete and entakhab use, so it stays locked
                    ' while editing.
                    t2.Enabled = False
                    ' Company id 1 can never be deleted from edit mode.
                    If Trim(t0.Text) = "1" Then DeleteToolStripButton.Enabled = False
                End If
            End If
        End If
    End Sub

    Private Sub EditToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditToolStripButton.Click
        Call edite()
    End Sub
#End Region



#Region "   03 DataGridView1_CellClick"

    ''' <summary>
    ''' Copies the first cell of the current row into t0 as a number, only when not editing. Errors,
    ''' such as no current row or an empty cell, are ignored.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try

            If edit_mode = False Then

                t0.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)

            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DataGridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown
        Try


            ' Any key clears the current cell. The Right arrow key also moves focus to t8.
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try


        If e.KeyCode = Keys.Right Then
            t8.Focus()

        End If

    End Sub

    ''' <summary>
    ''' Mirrors CellClick so that moving through rows with the keyboard also updates t0.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DataGridView1.KeyUp
        Try

            If edit_mode = False Then

                t0.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)

            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region
#Region "   04 entakhab"

    ''' <summary>
    ''' Makes the selected company the active one: it rebuilds the connection strings, opens con,
    ''' shows the splash dialog and closes this form.
    ''' </summary>
    Private Sub entakhab()
        If edit_mode = True Then Exit Sub
        If DataGridView1.SelectedRows.Count < 1 Then
            PmsgBox.ShowMessage(1, "لطفا شرکت مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If
        Dim dt As New DataTable
        dt = New DataTable
        ' Re-reads the row because another user may have deleted the company since the grid was
        ' loaded.
        dt = modPublic.objDbfunctions.FunQry_Sys("select flag from shercat  where id= '" & Val(t0.Text) & "' ", DataType.DataTable)
        If dt.Rows.Count < 1 Then
            PmsgBox.ShowMessage(1, "شرکت مورد نظر توسط کاربر دیگری حذف شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            reset()
        Else

            ' The active company is cleared and con is closed first. Setting ConnectionString on
            ' an open SqlConnection throws.
            modPublic.id_shercat = 0
            Frm_main.ToolStripStatusLabel19.Text = ""
            Try

                set_data.con.Close()
            Catch ex As Exception

            End Try


            Try
                ' A non-demo, multi-user setup connects to server Frm_vorod.sting1 with a SQL
                ' login. Demo or single-user mode uses the local SQLEXPRESS instance with Windows
                ' authentication. con and conErsal always point to the same catalog.
                If set_data.demo = False And set_data.takkarbar = False Then
                    set_data.con.ConnectionString = "server=" & Frm_vorod.sting1 & "; " & CatalogPart(Trim(t2.Text)) & " ;user id =fensaro ; password= " & ""
                    set_data.conErsal.ConnectionString = "server=" & Frm_vorod.sting1 & "; " & CatalogPart(Trim(t2.Text)) & " ;user id =fensaro ; password= " & ""
                Else
                    set_data.con.ConnectionString = "server=" & My.Computer.Name & "\SQLEXPRESS; " & CatalogPart(Trim(t2.Text)) & ";integrated security=true  "
                    set_data.conErsal.ConnectionString = "server=" & My.Computer.Name & "\SQLEXPRESS; " & CatalogPart(Trim(t2.Text)) & ";integrated security=true  "

                End If

            Catch ex As Exception

            End Try


            Try
                ' The id and label are set before opening. If Open fails they are reset to 0 and
                ' empty, and the form stays open.
                modPublic.id_shercat = Val(t0.Text)
                Frm_main.ToolStripStatusLabel19.Text = Trim(t1.Text)

                Try
                    set_data.con.Open()

                Catch ex As Exception
                    modPublic.id_shercat = 0
                    Frm_main.ToolStripStatusLabel19.Text = ""
                    PmsgBox.ShowMessage(1, "اتصال به بانک اطلاعاتی انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try

                ' Runs the splash dialog modally with noe = 4. If the splash or Close throws, the
                ' catch still marks the company active, retries Open while ignoring errors, and
                ' closes the form.
                SplashScreen111.noe = 4
                SplashScreen111.ShowDialog()

                Me.Close()
            Catch ex As Exception
                modPublic.id_shercat = Val(t0.Text)
                Frm_main.ToolStripStatusLabel19.Text = Trim(t1.Text)
                Try
                    set_data.con.Open()

                Catch ex1 As Exception

                End Try
                Me.Close()
                Exit Sub
            End Try

        End If
    End Sub

    ''' <summary>
    ''' The toolbar button and a double-click on a cell both go through entakhab.
    ''' </summary>
    Private Sub ToolStripButton26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton26.Click
        entakhab()
    End Sub
    Private Sub DataGridView1_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDoubleClick
        entakhab()
    End Sub
#End Region

    ''' <summary>
    ''' Brackets a database name and doubles any "]", so "a]b" becomes "[a]]b]".
    ''' </summary>
    Private Shared Function QuoteDbName(ByVal name As String) As String
        Return "[" & name.Replace("]", "]]") & "]"
    End Function

    ''' <summary>
    ''' Doubles single quotes for use inside a '...' SQL literal, so "x'y" becomes "x''y". It adds
    ''' no quotes of its own.
    ''' </summary>
    Private Shared Function SqlLiteral(ByVal value As String) As String
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' SqlConnectionStringBuilder formats the catalog fragment and quotes the value when needed.
    ''' "Acct" gives "Initial Catalog=Acct", and a name containing ";" comes back quoted, so it
    ''' cannot add extra keywords.
    ''' </summary>
    Private Shared Function CatalogPart(ByVal name As String) As String
        Dim builder As New SqlConnectionStringBuilder()
        builder.InitialCatalog = name
        Return builder.ConnectionString
    End Function

    Private Sub Frm_EP_Company_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

End Class
