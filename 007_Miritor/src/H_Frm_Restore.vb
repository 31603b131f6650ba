' Restores the Chekad SQL Server database from a .bak file chosen by the user. The browse handler
' fills a path field and a file-name field and stores the chosen path in patch. The restore
' handler reads patch, asks for confirmation, then runs the restore batch from master. Afterwards
' it always closes and reopens the shared connection in set_data.
Imports System.IO
Public Class H_Frm_Restore
    Private patch As String
    Private Sub ButtonX7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX7.Click
        OpenFileDialog1.FileName = ""
        ' With no file name yet, TextBoxX2 still holds the folder set on load. After a pick it
        ' holds a full file path, so its parent folder is used instead.
        OpenFileDialog1.InitialDirectory = If(Trim(TextBoxX1.Text) = "", Trim(TextBoxX2.Text), Path.GetDirectoryName(Trim(TextBoxX2.Text)))
        With OpenFileDialog1
            .Filter = "Backup files (*.bak)|*.bak|All files (*.*)|*.*"
            .FilterIndex = 1
            .Title = "بازيابي نسخه پشتيبان"
        End With
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            patch = OpenFileDialog1.FileName
            Me.TextBoxX2.Text = Trim(OpenFileDialog1.FileName)
            ' The file name is the last backslash segment. For example, "D:\Data\Backup\x.bak"
            ' splits into four parts, so len is 3 and TextBoxX1 gets "x.bak".
            Dim ary() As String = Split(patch, "\")
            Dim len As Integer = ary.Length - 1
            Me.TextBoxX1.Text = ary(len)
        End If
        Me.ActiveControl = ButtonX2
    End Sub
    Private Sub Frm_backup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' patch stays Nothing until a file is picked, so this folder text is only the default.
        Me.TextBoxX2.Text = Trim(set_data.buffer & "\Backup")
    End Sub
    Private dt As New DataTable
    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click

        ' A path picked earlier wins over later edits to TextBoxX2.
        If patch Is Nothing Then
            patch = Trim(TextBoxX2.Text)
        End If

        If Trim(TextBoxX1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام فایل را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آيا مي خواهيد نسخه پشتيبان بازيابي شود ؟", "پيغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try
            Fensaro.set_data.con.ChangeDatabase("Chekad")
            Fensaro.set_data.con.Close()
            Fensaro.set_data.con.Open()
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = ClsFunction.setcon()
            ' The batch runs from master because Chekad cannot be in use while it is replaced.
            ' SINGLE_USER with ROLLBACK IMMEDIATE drops other sessions, REPLACE overwrites the
            ' existing database, and MULTI_USER reopens access.
            cmd.CommandText = "Use Master;ALTER DATABASE Chekad SET SINGLE_USER with ROLLBACK IMMEDIATE;RESTORE DATABASE Chekad  FROM DISK= @path with REPLACE;ALTER DATABASE Chekad SET MULTI_USER"
            cmd.Parameters.AddWithValue("@path", patch)
            cmd.ExecuteNonQuery()
            Pmsgbox.ShowMessage(1, "بازيابي نسخه  پشتيبان انجام شد", "پيغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ' The form closes on success, but the reconnect block below still runs.
            Me.Dispose()
        Catch ex As Exception
            Try
                ' This is a best-effort attempt to leave Chekad multi-user after a failure. Its
                ' own errors are swallowed so that only one message is shown.
                Dim resetCmd As New SqlClient.SqlCommand("Use Master;ALTER DATABASE Chekad SET MULTI_USER", ClsFunction.setcon())
                resetCmd.ExecuteNonQuery()
            Catch
            End Try
            Pmsgbox.ShowMessage(1, "شبکه به پايگاه داده دسترسي ندارد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

        ' Runs after both success and failure so the shared connection reconnects to the database
        ' its connection string names; any error here is reported.
        Try
            Fensaro.set_data.con.Close()
            Fensaro.set_data.con.Open()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "شبکه به پايگاه داده دسترسي ندارد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try


    End Sub

End Class
