Imports System.Reflection
Imports System.Windows.Forms
Imports Fensaro

''' <summary>The full backup (امکانات → تهیه نسخه پشتیبان کلی) and its restore, from the main window's menu.</summary>
Public Class BackupTests
    ''' <summary>Runs a job while a person types the file into the program's open or save dialog and presses its button.</summary>
    Private Shared Sub Choosing(dialog As FileDialog, file As String, job As Action)
        Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               Dim form As Form = CType(GetType(CommonDialog).GetField("form", flags).GetValue(dialog), Form)
                               If form Is Nothing OrElse Not form.Visible Then Return
                               t.Stop()
                               CType(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(dialog), ComboBox).Text = file
                               CType(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(dialog), Button).PerformClick()
                           End Sub
        t.Start()
        Try
            job()
        Finally
            t.Stop()
        End Try
    End Sub

    ' The full backup of the company the sign-in chose; the restore leaves no company chosen
    ' (outside village accounting), and it is chosen again as the other tests find it.
    <Fact>
    Public Sub FullBackupThenRestoreBringsBackTheCompanyRows()
        SignedIn.Connect()
        SignedIn.Sql(set_data.con, "delete from d_chart where id=@p0", 9301)
        SignedIn.Sql(set_data.con, "insert into d_chart (id, onvan) values (@p0, @p1)", 9301, "پیش از پشتیبان")
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "fensaro_full_" & Guid.NewGuid().ToString("N").Substring(0, 6))
        IO.Directory.CreateDirectory(dir)
        Dim file As String = IO.Path.Combine(dir, "FullBakup_" & SignedIn.CompanyDb & "_1403.bak")
        Dim main As Form = SignedIn.Main
        Dim restore As Frm_Restore = CType(SignInTests.DefaultForm("Frm_Restore"), Frm_Restore)
        Try
            Dim shown As List(Of String) = SignedIn.Answering(DialogResult.OK,
                Sub() Choosing(CType(SignedIn.Field(main, "SaveFileDialog1"), FileDialog), file,
                               Sub() SignedIn.Press(SignedIn.Field(main, "ToolStripMenuItem9"))))
            Assert.True(IO.File.Exists(file), String.Join(" / ", shown))
            ' A row lost after the backup, which the restore brings back.
            SignedIn.Sql(set_data.con, "delete from d_chart where id=@p0", 9301)
            Dim restoring As New Timer With {.Interval = 150}
            AddHandler restoring.Tick, Sub()
                                           If Not restore.Visible Then Return
                                           restoring.Stop()
                                           Choosing(CType(SignedIn.Field(restore, "OpenFileDialog1"), FileDialog), file, Sub() CType(SignedIn.Field(restore, "ButtonX7"), Button).PerformClick())
                                           CType(SignedIn.Field(restore, "ButtonX2"), Button).PerformClick()
                                       End Sub
            restoring.Start()
            shown = SignedIn.Answering(DialogResult.Yes, Sub() SignedIn.Press(SignedIn.Field(main, "ToolStripMenuItem10")))
            restoring.Stop()
            SignedIn.Connect()
            Dim row As DataTable = SignedIn.Sql(set_data.con, "select onvan from d_chart where id=@p0", 9301)
            Assert.True(row.Rows.Count = 1, String.Join(" / ", shown))
            Assert.Equal("پیش از پشتیبان", row.Rows(0)(0).ToString)
        Finally
            If set_data.con.State = ConnectionState.Open Then SignedIn.Sql(set_data.con, "delete from d_chart where id=@p0", 9301)
            IO.Directory.Delete(dir, True)
        End Try
    End Sub

    ' A partial (differential) backup from the menu holds what changed after the full one: the
    ' restore of the full file with the partial one brings back a row written in between.
    <Fact>
    Public Sub PartialBackupIsRestoredOverTheFullOne()
        SignedIn.Connect()
        SignedIn.Sql(set_data.con, "delete from d_chart where id=@p0", 9302)
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "fensaro_diff_" & Guid.NewGuid().ToString("N").Substring(0, 6))
        IO.Directory.CreateDirectory(dir)
        Dim full As String = IO.Path.Combine(dir, "FullBakup_" & SignedIn.CompanyDb & "_1403.bak")
        Dim partial_ As String = IO.Path.Combine(dir, "DifferentialBakup_" & SignedIn.CompanyDb & "_1403.bak")
        Dim main As Form = SignedIn.Main
        Dim restore As Frm_Restore = CType(SignInTests.DefaultForm("Frm_Restore"), Frm_Restore)
        Try
            Dim shown As List(Of String) = SignedIn.Answering(DialogResult.OK,
                Sub() Choosing(CType(SignedIn.Field(main, "SaveFileDialog1"), FileDialog), full,
                               Sub() SignedIn.Press(SignedIn.Field(main, "ToolStripMenuItem9"))))
            SignedIn.Sql(set_data.con, "insert into d_chart (id, onvan) values (@p0, @p1)", 9302, "پس از پشتیبان کلی")
            shown.AddRange(SignedIn.Answering(DialogResult.OK,
                Sub() Choosing(CType(SignedIn.Field(main, "SaveFileDialog1"), FileDialog), partial_,
                               Sub() SignedIn.Press(SignedIn.Field(main, "تهیهنسخهپشتیبانجزئیToolStripMenuItem")))))
            Assert.True(IO.File.Exists(partial_), String.Join(" / ", shown))
            SignedIn.Sql(set_data.con, "delete from d_chart where id=@p0", 9302)
            Dim restoring As New Timer With {.Interval = 150}
            AddHandler restoring.Tick, Sub()
                                           If Not restore.Visible Then Return
                                           restoring.Stop()
                                           Choosing(CType(SignedIn.Field(restore, "OpenFileDialog1"), FileDialog), full, Sub() CType(SignedIn.Field(restore, "ButtonX7"), Button).PerformClick())
                                           Choosing(CType(SignedIn.Field(restore, "OpenFileDialog1"), FileDialog), partial_, Sub() CType(SignedIn.Field(restore, "ButtonX3"), Button).PerformClick())
                                           CType(SignedIn.Field(restore, "ButtonX2"), Button).PerformClick()
                                       End Sub
            restoring.Start()
            shown.AddRange(SignedIn.Answering(DialogResult.Yes, Sub() SignedIn.Press(SignedIn.Field(main, "ToolStripMenuItem10"))))
            restoring.Stop()
            SignedIn.Connect()
            Dim row As DataTable = SignedIn.Sql(set_data.con, "select onvan from d_chart where id=@p0", 9302)
            Assert.True(row.Rows.Count = 1, String.Join(" / ", shown))
            Assert.Equal("پس از پشتیبان کلی", row.Rows(0)(0).ToString)
        Finally
            If set_data.con.State = ConnectionState.Open Then SignedIn.Sql(set_data.con, "delete from d_chart where id=@p0", 9302)
            IO.Directory.Delete(dir, True)
        End Try
    End Sub
End Class
