' Restores SQL Server databases from one or two backup files whose paths are entered in t1 and t2.
' ButtonX7 and ButtonX3 fill those paths from a file dialog. ButtonX2 asks for confirmation and
' points the shared set_data.con at master. It then shows SplashScreen111 modally with noe set to
' 3, and afterwards switches the connection to the database named in dt. Restor reads the
' company's database names from shercat, picks the target database by substrings of the first
' path, and runs one batch per target: single-user, restore, multi-user. Option Compare Text makes
' the string comparisons here case-insensitive.
Option Compare Text
Public Class Frm_Restore
    ''' <summary>
    ''' Set by either file dialog, so it holds whichever file was picked last; ButtonX2 falls back
    ''' to t1's text when it is still Nothing.
    ''' </summary>
    Dim patch As String
    ''' <summary>
    ''' Filled by Restor and read again by ButtonX2 to reconnect, so Restor must run before that
    ''' reconnect finds a row.
    ''' </summary>
    Dim dt As New DataTable
    Private Sub ButtonX7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX7.Click
        OpenFileDialog1.FileName = ""
        With OpenFileDialog1
            .Filter = "Backup files (*.bak)|*.bak|All files (*.*)|*.*"
            .FilterIndex = 1
            .Title = "بازيابي نسخه پشتيبان"
        End With
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            patch = OpenFileDialog1.FileName
            t1.Text = Trim(OpenFileDialog1.FileName)
        End If
        Me.ActiveControl = ButtonX2
    End Sub

    ''' <summary>
    ''' Clearing both boxes means an empty t2 selects the single-file REPLACE restores in Restor.
    ''' </summary>
    Private Sub Frm_backup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        t1.Clear()
        t2.Clear()

    End Sub
    Sub Restor()
        ' Column 0 is the main database name and column 1 is DataKh; every restore below reads
        ' these two positions.
        dt = objDBfunctions.FunQry_Sys(" select database_name,DataKh from shercat where id ='" & id_shercat & "' ", ClsFunction.DataType.DataTable)
        ' An unknown id_shercat leaves nothing restored and raises no error.
        If dt.Rows.Count < 1 Then

        Else
            ' A path such as D:\Bk\ShopImage.bak contains "Image", so only the database named
            ' column 0 plus "Image" is restored.
            If InStr(Trim(t1.Text), "Image", CompareMethod.Text) > 0 Then
                Dim command As New SqlClient.SqlCommand
                command.Connection = set_data.con
                ' One file restores WITH REPLACE over the existing database. With two files, the
                ' first is restored WITH NORECOVERY so the second backup can be applied on top.
                ' The second restore uses the default recovery and brings the database online.
                If Trim(t2.Text) = "" Then
                    command.CommandText = "Use Master;ALTER DATABASE " & Trim(dt.Rows(0)(0).ToString) & "Image  SET SINGLE_USER with ROLLBACK IMMEDIATE;RESTORE DATABASE " & Trim(dt.Rows(0)(0).ToString) & "Image  FROM DISK= @Path1 with REPLACE;    ALTER DATABASE " & Trim(dt.Rows(0)(0).ToString) & "Image SET MULTI_USER"

                Else
                    command.CommandText = "Use Master;ALTER DATABASE " & Trim(dt.Rows(0)(0).ToString) & "Image SET SINGLE_USER with ROLLBACK IMMEDIATE;RESTORE DATABASE " & Trim(dt.Rows(0)(0).ToString) & "Image  FROM DISK= @Path1 with NORECOVERY ;  RESTORE DATABASE " & Trim(dt.Rows(0)(0).ToString) & "Image  FROM DISK= @Path2 with NOUNLOAD ;  ALTER DATABASE " & Trim(dt.Rows(0)(0).ToString) & "Image SET MULTI_USER"
                End If
                ' CommandTimeout is in seconds, so a long restore is not cut off by the client.
                command.CommandTimeout = 1000000000
                ' The file paths travel as parameters, while database names are concatenated
                ' because ALTER and RESTORE DATABASE take them as identifiers.
                command.Parameters.AddWithValue("@Path1", t1.Text.Trim)
                command.Parameters.AddWithValue("@Path2", t2.Text.Trim)
                command.ExecuteNonQuery()
            Else
                ' The main database is restored only when the path names neither the warehouse nor
                ' the services database (a company without a services database has an empty DataKh,
                ' which InStr finds in every path).
                If InStr(Trim(t1.Text), "mivirel", CompareMethod.Text) = 0 And (Trim(dt.Rows(0)(1).ToString) = "" OrElse InStr(Trim(t1.Text), Trim(dt.Rows(0)(1).ToString), CompareMethod.Text) = 0) Then

                    Dim ComKhadamat As New SqlClient.SqlCommand
                    ComKhadamat.Connection = set_data.con
                    If Trim(t2.Text) = "" Then
                        ComKhadamat.CommandText = "Use Master;ALTER DATABASE " & Trim(dt.Rows(0)(0).ToString) & " SET SINGLE_USER with ROLLBACK IMMEDIATE;RESTORE DATABASE " & Trim(dt.Rows(0)(0).ToString) & "  FROM DISK= @Path1 with REPLACE;    ALTER DATABASE " & Trim(dt.Rows(0)(0).ToString) & " SET MULTI_USER"

                    Else
                        ComKhadamat.CommandText = "Use Master;ALTER DATABASE " & Trim(dt.Rows(0)(0).ToString) & " SET SINGLE_USER with ROLLBACK IMMEDIATE;RESTORE DATABASE " & Trim(dt.Rows(0)(0).ToString) & "  FROM DISK= @Path1 with NORECOVERY ;  RESTORE DATABASE " & Trim(dt.Rows(0)(0).ToString) & "  FROM DISK= @Path2 with NOUNLOAD ;  ALTER DATABASE " & Trim(dt.Rows(0)(0).ToString) & " SET MULTI_USER"
                    End If

                    ' Same timeout and parameter scheme as the Image branch.
                    ComKhadamat.CommandTimeout = 1000000000
                    ComKhadamat.Parameters.AddWithValue("@Path1", t1.Text.Trim)
                    ComKhadamat.Parameters.AddWithValue("@Path2", t2.Text.Trim)
                    ComKhadamat.ExecuteNonQuery()
                End If
                ' The database named by DatabaseNameAnbar is restored only from a single file
                ' whose path contains "mivirel" and only when SystemAV is set; with a second file,
                ' such a path restores nothing.
                If set_narmafzar.SystemAV = True And Trim(t2.Text) = "" And InStr(Trim(t1.Text), "mivirel", CompareMethod.Text) > 0 Then

                    Dim comanbar As New SqlClient.SqlCommand
                    comanbar.Connection = set_data.con
                    comanbar.CommandText = "Use Master;ALTER DATABASE " & set_data.DatabaseNameAnbar & " SET SINGLE_USER with ROLLBACK IMMEDIATE;RESTORE DATABASE " & set_data.DatabaseNameAnbar & "  FROM DISK= @Path1 with REPLACE;    ALTER DATABASE " & set_data.DatabaseNameAnbar & " SET MULTI_USER"
                    comanbar.CommandTimeout = 1000000000
                    comanbar.Parameters.AddWithValue("@Path1", t1.Text.Trim)
                    comanbar.ExecuteNonQuery()
                End If
                ' Example: with DataKh "KhDb" and path E:\KhDb_1.bak, the main-database test fails
                ' and this branch restores KhDb when SystemKh is set. The non-empty check keeps an
                ' empty DataKh from matching every path.
                If set_narmafzar.SystemKh = True And Trim(t2.Text) = "" And Trim(dt.Rows(0)(1).ToString) <> "" And InStr(Trim(t1.Text), Trim(dt.Rows(0)(1).ToString), CompareMethod.Text) > 0 Then

                    Dim comKhaata As New SqlClient.SqlCommand
                    comKhaata.Connection = set_data.con
                    comKhaata.CommandText = "Use Master;ALTER DATABASE " & Trim(dt.Rows(0)(1).ToString) & " SET SINGLE_USER with ROLLBACK IMMEDIATE;RESTORE DATABASE " & Trim(dt.Rows(0)(1).ToString) & "  FROM DISK= @Path1 with REPLACE;    ALTER DATABASE " & Trim(dt.Rows(0)(1).ToString) & " SET MULTI_USER"
                    comKhaata.CommandTimeout = 1000000000
                    comKhaata.Parameters.AddWithValue("@Path1", t1.Text.Trim)
                    comKhaata.ExecuteNonQuery()
                End If
            End If
        End If
    End Sub
    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        If patch Is Nothing Then patch = Trim(t1.Text)
        ' An empty path shows an error and stops before any connection change.
        If Trim(t1.Text) = "" Then Pmsgbox.ShowMessage(1, "لطفا نام فایل را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub
        If Pmsgbox.ShowMessage(1, "آيا مي خواهيد نسخه پشتيبان بازيابي شود ؟", "پيغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

            ' Open throws if the connection is already open; that case is ignored and the code
            ' continues.
            Try
                set_data.con.Open()
            Catch ex As Exception
            End Try
            Try
                ' This call sits outside the inner Try blocks. If it fails, the outer handler
                ' shows the network error and exits without restoring or closing the form.
                set_data.con.ChangeDatabase("master")
                Try
                    set_data.con.Close()
                Catch ex As Exception
                End Try
                Try
                    set_data.con.Open()
                Catch ex As Exception
                End Try
                ' noe is set before ShowDialog; the success message follows once the modal splash
                ' closes.
                SplashScreen111.noe = 3
                SplashScreen111.ShowDialog()
                SplashScreen111.Dispose()
                Pmsgbox.ShowMessage(1, "بازیابی نسخه  پشتیبان انجام شد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Frm_main.ToolStripStatusLabel19.Text = ""
                ' id_shercat is kept only when NoeMali is 3; otherwise it is reset to 0.
                If set_narmafzar.NoeMali <> 3 Then
                    id_shercat = 0
                End If
                Try
                    ' If dt has no row or the database cannot be opened, the exception is caught
                    ' and the connection stays where it was.
                    set_data.con.ChangeDatabase(Trim(dt.Rows(0)(0).ToString))
                    set_data.con.Close()
                    set_data.con.Open()
                Catch ex As Exception
                End Try
                Me.Close()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "شبکه به پایگاه داده دسترسی ندارد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Mirrors ButtonX7 but fills t2, which switches Restor to the two-step NORECOVERY sequence.
    ''' </summary>
    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        OpenFileDialog1.FileName = ""
        With OpenFileDialog1
            .Filter = "Backup files (*.bak)|*.bak|All files (*.*)|*.*"
            .FilterIndex = 1
            .Title = "بازيابي نسخه پشتيبان"
        End With
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            patch = OpenFileDialog1.FileName
            t2.Text = Trim(OpenFileDialog1.FileName)
        End If
        Me.ActiveControl = ButtonX2
    End Sub

    Private Sub LabelX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelX1.Click

    End Sub

    Private Sub t1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.TextChanged

    End Sub
End Class
