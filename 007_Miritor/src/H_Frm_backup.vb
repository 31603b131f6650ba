''' <summary>
''' Lets the user choose a name and folder, then has the database server write a full backup of the
''' Chekad database to that file. The field patch holds the full target path and is shared by every
''' handler: load builds a default, the save dialog and name edits rebuild it, and the backup button
''' sends it to the server. TextBoxX1 holds only the file name and TextBoxX2 the full path.
''' </summary>
Public Class H_Frm_backup
    Dim patch As String = ""
    Dim dt As New DataTable
    Private Sub ButtonX7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX7.Click
        ' The dialog opens in the folder of the current target path.
        SaveFileDialog1.InitialDirectory = System.IO.Path.GetDirectoryName(patch)
        SaveFileDialog1.FileName = Trim(TextBoxX1.Text)
        With SaveFileDialog1
            .Filter = "Backup files (*.bak)|*.bak|All files (*.*)|*.*"
            .FilterIndex = 1
            .Title = "تهيه نسخه پشتيبان"
        End With
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            patch = SaveFileDialog1.FileName
            TextBoxX2.Text = Trim(SaveFileDialog1.FileName)
            Dim aa() As String
            ' The last segment after a backslash becomes the name, so "D:\b\x.bak" gives "x.bak".
            ' Setting TextBoxX1 then runs TextChanged, which keeps the chosen folder and adds no
            ' second ".bak".
            aa = Split(patch, "\", -1, CompareMethod.Binary)
            TextBoxX1.Text = aa(aa.Length - 1)
        End If
    End Sub

    Private Sub Frm_backup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The default name joins the converted date with its slashes removed and the time as
        ' H-M-S. Time parts are not zero padded, so 9:05:07 gives "9-5-7". Setting this text runs
        ' TextChanged while patch is still empty, and the next two lines overwrite what it sets.
        TextBoxX1.Text = Trim("Chekad(" & Replace(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day).ToString, "/", "") & "_" & Hour(Now()).ToString & "-" & Minute(Now()).ToString & "-" & Second(Now()).ToString & ")").ToString
        TextBoxX2.Text = Trim(set_data.buffer & "\backup")
        patch = Trim(TextBoxX2.Text) & "\" & TextBoxX1.Text & ".bak"
    End Sub

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        If Pmsgbox.ShowMessage(1, "آيا مي خواهيد نسخه  پشتيبان تهیه شود ؟", "پيغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0) = Windows.Forms.DialogResult.No Then : Exit Sub : End If

        ' With no path yet, the folder text is used as the target.
        If patch = "" Then
            patch = Trim(TextBoxX2.Text)

        End If
        If Trim(TextBoxX1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام فایل را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            Exit Sub
        End If
        Try
            ' Quotes in the path are doubled so it stays one SQL string literal. The database
            ' server writes the file, so the path is resolved on the server's machine.
            ' INIT replaces any earlier backup sets in the target file.
            objDbfunctions.FunQry("Backup Database Chekad to Disk='" & Replace(patch, "'", "''") & "' WITH INIT", ClsFunction.DataType.DataTable)

            Pmsgbox.ShowMessage(1, "تهيه نسخه  پشتيبان انجام شد", "پيغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            Me.Dispose()
        Catch ex As Exception
            ' Any failure of the query shows this same error message.
            Pmsgbox.ShowMessage(1, "شبکه به پايگاه داده دسترسي ندارد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
        End Try
    End Sub


    Private Sub TextBoxX1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged
        Dim patch2() As String
        Dim patch3 As String
        Dim j As Integer
        ' The last segment of the current path is swapped for the new name. For example,
        ' "C:\buf\backup\old.bak" with name "new" gives "C:\buf\backup\new", and ".bak" is added
        ' after it.
        patch2 = Split(patch, "\", -1, CompareMethod.Binary)
        patch3 = ""
        patch2(patch2.Length - 1) = ""
        For j = 0 To patch2.Length - 1
            patch3 = Join(patch2, "\")
        Next
        TextBoxX2.Text = patch3 & Trim(TextBoxX1.Text)
        patch = Trim(TextBoxX2.Text)

        ' The test is case-sensitive and matches ".bak" anywhere in the name. So "a.bak2" gets no
        ' suffix, but "A.BAK" gets ".bak" added.
        If (InStr(Trim(TextBoxX1.Text), ".bak", CompareMethod.Binary) = 0) Then
            TextBoxX2.Text = TextBoxX2.Text & ".bak"
            patch = patch & ".bak"
        End If


    End Sub

    Private Sub Frm_backup_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            ' Enter moves focus to the backup button instead of starting the backup.
            Me.ActiveControl = ButtonX2
        End If

    End Sub


    Private Sub TextBoxX1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxX1.KeyPress
        ' These typed characters are rejected because they are not allowed in Windows file names.
        ' The Arabic-script question mark is also blocked.
        If e.KeyChar = "*" Or e.KeyChar = "/" Or e.KeyChar = "\" Or e.KeyChar = ":" Or e.KeyChar = "؟" Or e.KeyChar = "?" Or e.KeyChar = "<" Or e.KeyChar = ">" Or e.KeyChar = "|" Then
            e.Handled = True
        End If

    End Sub


End Class
