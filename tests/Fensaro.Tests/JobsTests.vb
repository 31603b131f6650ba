Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Fensaro

''' <summary>One test a job of Fensaro, run as its button runs it, after a passed licence check.</summary>
Public Class JobsTests
    Private Shared Sub SetText(f As Object, name As String, text As String)
        CType(SignedIn.Field(f, name), Control).Text = text
    End Sub

    ''' <summary>A company row of the system database (id, name, database) that a job works on.</summary>
    Friend Shared Sub SeedCompany(id As Integer, name As String, db As String)
        SignedIn.Sql(set_data.con_Sys, "delete from shercat where id=@p0", id)
        SignedIn.Sql(set_data.con_Sys, "insert into shercat (id, name, database_name, flag, sabt, pishfarz) values (@p0, @p1, @p2, 0, 1, 0)", id, name, db)
    End Sub

    Friend Shared Function SysValue(text As String, ParamArray values() As Object) As Object
        Dim dt As DataTable = SignedIn.Sql(set_data.con_Sys, text, values)
        Return If(dt.Rows.Count = 0, Nothing, dt.Rows(0)(0))
    End Function

    <Fact>
    Public Sub NewUserIsStoredWithItsPasswordEncrypted()
        SignedIn.Connect()
        SignedIn.Sql(set_data.con_Sys, "delete from User_Sys where code=@p0", 901)
        Dim f As New Frm_K_User
        Try
            SetText(f, "TextBox1", "901")
            SetText(f, "TextBox2", "کاربر آزمایشی")
            SetText(f, "TextBox3", "رمز1")
            Dim shown As List(Of String) = SignedIn.Answering(DialogResult.Yes, Sub() SignedIn.Invoke(f, "sabt"))
            Dim row As DataTable = SignedIn.Sql(set_data.con_Sys, "select name, ramze from User_Sys where code=@p0", 901)
            Assert.True(row.Rows.Count = 1, String.Join(" / ", shown))
            Assert.Equal("کاربر آزمایشی", row.Rows(0)("name").ToString.Trim)
            Assert.Equal("رمز1", Encrypt.DecryptText(row.Rows(0)("ramze").ToString, "alid"))
        Finally
            SignedIn.Sql(set_data.con_Sys, "delete from User_Sys where code=@p0", 901)
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub UserChangesItsOwnPassword()
        SignedIn.Connect()
        SignedIn.Sql(set_data.con_Sys, "delete from User_Sys where code=@p0", 9102)
        SignedIn.Sql(set_data.con_Sys, "insert into User_Sys (code, name, ramze, GFaal) values (@p0, @p1, @p2, 0)", 9102, "کاربر", Encrypt.EncryptText("old", "ENCRYPTION_KEY"))
        Dim f As New Frm_takheir_ramze_karbar
        Try
            SetText(f, "TextBox1", "9102")
            SetText(f, "TextBox2", "کاربر")
            SetText(f, "TextBox3", "old")
            SetText(f, "TextBox4", "new")
            Dim shown As List(Of String) = SignedIn.Answering(DialogResult.OK, Sub() SignedIn.Invoke(f, "sabt_a"))
            Dim ramze As String = SysValue("select ramze from User_Sys where code=@p0", 9102).ToString
            Assert.True(Encrypt.DecryptText(ramze, "ENCRYPTION_KEY") = "new", String.Join(" / ", shown))
        Finally
            SignedIn.Sql(set_data.con_Sys, "delete from User_Sys where code=@p0", 9102)
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub AccountingRightsOfAUserAreStored()
        SignedIn.Connect()
        Dim f As New Frm_tarif_karbar_mali
        Try
            SetText(f, "TextBox1", "9103")
            SetText(f, "TextBox2", "کاربر مالی")
            SetText(f, "TextBox3", "1")
            f.GetType().GetField("a3", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).SetValue(f, True)
            SignedIn.Invoke(f, "sabt")
            Dim row As DataTable = SignedIn.Sql(set_data.con_Sys, "select name, a3, a4 from Vorod_mali where code=@p0", 9103)
            Assert.Equal(1, row.Rows.Count)
            Assert.Equal("کاربر مالی", row.Rows(0)("name").ToString.Trim)
            Assert.True(CBool(row.Rows(0)("a3")))
            Assert.False(CBool(row.Rows(0)("a4")))
        Finally
            SignedIn.Sql(set_data.con_Sys, "delete from Vorod_mali where code=@p0", 9103)
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ProgramSettingsAreSavedForTheChosenCompany()
        SignedIn.Connect()
        SeedCompany(9201, "تنظیمات", "FensaroCompany")
        modPublic.id_shercat = 9201
        Dim f As New Frm_tanzimat
        Try
            SetText(f, "t1", "/tmp/backups")
            CType(SignedIn.Field(f, "c2"), CheckBox).Checked = True
            CType(SignedIn.Field(f, "N1"), NumericUpDown).Value = 12
            SignedIn.Answering(DialogResult.OK, Sub() SignedIn.Invoke(f, "sabt"))
            Dim row As DataTable = SignedIn.Sql(set_data.con_Sys, "select PatchBakUp, BakupNoe, BakupNoeF, SizeFont from shercat where id=@p0", 9201)
            Assert.Equal("/tmp/backups", row.Rows(0)("PatchBakUp").ToString)
            Assert.Equal(0, CInt(row.Rows(0)("BakupNoe")))
            Assert.Equal(1, CInt(row.Rows(0)("BakupNoeF")))
            Assert.Equal(12, CInt(row.Rows(0)("SizeFont")))
        Finally
            SignedIn.Sql(set_data.con_Sys, "delete from shercat where id=@p0", 9201)
            modPublic.id_shercat = 0
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SystemStartDateIsSaved()
        SignedIn.Connect()
        SeedCompany(9202, "تاریخ", "FensaroCompany")
        Dim f As New Frm_Sabt_date_system With {.id_shercat = 9202}
        Try
            SetText(f, "t1", "14030101")
            SignedIn.Answering(DialogResult.Yes, Sub() SignedIn.Invoke(f, "sabt"))
            Assert.Equal("1403/01/01", SysValue("select date_system from shercat where id=@p0", 9202).ToString)
        Finally
            SignedIn.Sql(set_data.con_Sys, "delete from shercat where id=@p0", 9202)
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CompanyIsRenamed()
        SignedIn.Connect()
        SeedCompany(9203, "نام قدیم", "Co9203")
        SignedIn.Sql(set_data.con_Sys, "update shercat set code_a=@p0 where id=@p1", "03", 9203)
        Dim f As New Frm_EP_Company1
        Try
            f.Show()
            Application.DoEvents()
            SetText(f, "t0", "9203")
            SignedIn.Answering(DialogResult.Yes, Sub() SignedIn.Invoke(f, "edite"))
            SetText(f, "t1", "نام تازه")
            Dim shown As List(Of String) = SignedIn.Answering(DialogResult.Yes, Sub() SignedIn.Invoke(f, "sabt"))
            Assert.True("نام تازه" = SysValue("select name from shercat where id=@p0", 9203).ToString.Trim, String.Join(" / ", shown))
            Assert.Equal("03", SysValue("select code_a from shercat where id=@p0", 9203).ToString.Trim)
        Finally
            SignedIn.Sql(set_data.con_Sys, "delete from shercat where id=@p0", 9203)
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SecretariatKeepsAPersonOutsideTheOrganisation()
        SignedIn.Connect()
        SignedIn.Sql(set_data.con, "delete from d_shakhs_boronsazmani where code_sh=@p0", "0000000077")
        Dim f As New Frm_jadavele_paye_sazman
        Try
            f.Show()
            Application.DoEvents()
            Dim tabs As DevComponents.DotNetBar.TabControl = CType(SignedIn.Field(f, "TabControl1"), DevComponents.DotNetBar.TabControl)
            tabs.SelectedTab = tabs.Tabs.Cast(Of DevComponents.DotNetBar.TabItem).First(Function(t) t.Name = "TabItem5")
            SetText(f, "te1", "77")
            SetText(f, "te3", "حسن")
            SetText(f, "te2", "فرمانداری")
            Dim shown As List(Of String) = SignedIn.Answering(DialogResult.Yes, Sub() SignedIn.Invoke(f, "sabt_k"))
            Dim row As DataTable = SignedIn.Sql(set_data.con, "select name, moasese from d_shakhs_boronsazmani where code_sh=@p0", "0000000077")
            Assert.True(row.Rows.Count = 1, String.Join(" / ", shown))
            Assert.Equal("حسن", row.Rows(0)("name").ToString)
            Assert.Equal("فرمانداری", row.Rows(0)("moasese").ToString)
        Finally
            SignedIn.Sql(set_data.con, "delete from d_shakhs_boronsazmani where code_sh=@p0", "0000000077")
            f.Dispose()
        End Try
    End Sub
    <Fact>
    Public Sub CompanyDatabaseIsBackedUpWithItsImageDatabase()
        SignedIn.Connect()
        SeedCompany(9205, "پشتیبان", "FensaroCompany")
        modPublic.id_shercat = 9205
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "fensaro_bak_" & Guid.NewGuid().ToString("N").Substring(0, 6))
        IO.Directory.CreateDirectory(dir)
        Dim main As New Frm_main
        Try
            CType(SignedIn.Field(main, "SaveFileDialog1"), SaveFileDialog).FileName = IO.Path.Combine(dir, "FensaroCompany_1403.bak")
            main.Bakup()
            Assert.True(IO.File.Exists(IO.Path.Combine(dir, "FensaroCompany_1403.bak")))
            Assert.True(IO.File.Exists(IO.Path.Combine(dir, "FensaroCompanyImage_1403.bak")))
        Finally
            SignedIn.Sql(set_data.con_Sys, "delete from shercat where id=@p0", 9205)
            modPublic.id_shercat = 0
            main.Dispose()
            IO.Directory.Delete(dir, True)
        End Try
    End Sub

    <Fact>
    Public Sub RestoreBringsBackTheCompanyDatabaseOfTheBackupFile()
        SignedIn.Connect()
        SeedCompany(9206, "بازیابی", "FensaroCompany")
        modPublic.id_shercat = 9206
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "FensaroCompany_" & Guid.NewGuid().ToString("N").Substring(0, 6) & ".bak")
        SignedIn.Sql(set_data.con, "delete from d_chart where id=@p0", 9206)
        SignedIn.Sql(set_data.con, "insert into d_chart (id, onvan) values (@p0, @p1)", 9206, "پیش از پشتیبان")
        Call New SqlCommand("BACKUP DATABASE FensaroCompany TO DISK='" & file & "'", set_data.con).ExecuteNonQuery()
        SignedIn.Sql(set_data.con, "delete from d_chart where id=@p0", 9206)
        Dim f As New Frm_Restore
        Try
            SetText(f, "t1", file)
            SetText(f, "t2", "")
            SignedIn.Invoke(f, "Restor")
            set_data.con.Close()
            SignedIn.Connect()
            Assert.Equal(1, SignedIn.Sql(set_data.con, "select onvan from d_chart where id=@p0", 9206).Rows.Count)
        Finally
            If set_data.con.State = ConnectionState.Open Then SignedIn.Sql(set_data.con, "delete from d_chart where id=@p0", 9206)
            SignedIn.Sql(set_data.con_Sys, "delete from shercat where id=@p0", 9206)
            modPublic.id_shercat = 0
            f.Dispose()
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub ReleasingNetworkLocksClearsTheFlagsAndOpenForms()
        SignedIn.Connect()
        SeedCompany(9207, "قفل", "FensaroCompany")
        SignedIn.Sql(set_data.con_Sys, "update shercat set flag=1 where id=@p0", 9207)
        SignedIn.Sql(set_data.con_Sys, "insert into FrmFlag (CodeKarbar, FrmName) values (@p0, @p1)", 9207, "Frm_K_User")
        SignedIn.Sql(set_data.con, "delete from d_chart where id=@p0", 9207)
        SignedIn.Sql(set_data.con, "insert into d_chart (id, onvan, flag) values (@p0, @p1, 1)", 9207, "واحد")
        Dim main As New Frm_main
        Try
            Dim shown As List(Of String) = SignedIn.Answering(DialogResult.OK, Sub() SignedIn.Invoke(main, "ToolStripMenuItem12_Click", Nothing, EventArgs.Empty))
            Assert.True(Not CBool(SysValue("select flag from shercat where id=@p0", 9207)), String.Join(" / ", shown))
            Assert.Equal(0, SignedIn.Sql(set_data.con_Sys, "select * from FrmFlag").Rows.Count)
            Assert.False(CBool(SignedIn.Sql(set_data.con, "select flag from d_chart where id=@p0", 9207).Rows(0)(0)))
        Finally
            SignedIn.Sql(set_data.con_Sys, "delete from shercat where id=@p0", 9207)
            SignedIn.Sql(set_data.con, "delete from d_chart where id=@p0", 9207)
            main.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ChoosingACompanyOpensItsDatabase()
        SignedIn.Connect()
        SeedCompany(9208, "دهیاری انتخابی", "FensaroCompany")
        set_data.con.ChangeDatabase("Fensaro_Sys")
        Dim f As New Frm_EP_Company1
        Try
            f.Show()
            Application.DoEvents()
            Dim grid As DataGridView = CType(SignedIn.Field(f, "DataGridView1"), DataGridView)
            grid.Rows(0).Selected = True
            SetText(f, "t0", "9208")
            SetText(f, "t1", "دهیاری انتخابی")
            SetText(f, "t2", "FensaroCompany")
            Dim shown As List(Of String) = SignedIn.Answering(DialogResult.OK, Sub() SignedIn.Invoke(f, "entakhab"))
            Assert.True(modPublic.id_shercat = 9208, String.Join(" / ", shown))
            Assert.Equal(ConnectionState.Open, set_data.con.State)
            Assert.Equal("FensaroCompany", set_data.con.Database)
        Finally
            SignedIn.Sql(set_data.con_Sys, "delete from shercat where id=@p0", 9208)
            modPublic.id_shercat = 0
            f.Dispose()
            set_data.con.Close()
            SignedIn.Connect()
        End Try
    End Sub
    <Fact>
    Public Sub DeletedCompanyIsBackedUpAndItsDatabaseDropped()
        SignedIn.Connect()
        Dim vorod As Frm_vorod = CType(SignInTests.DefaultForm("Frm_vorod"), Frm_vorod)
        Dim buffer As String = vorod.buffer
        vorod.buffer = IO.Path.Combine(IO.Path.GetTempPath(), "fensaro_buf_" & Guid.NewGuid().ToString("N").Substring(0, 6))
        IO.Directory.CreateDirectory(IO.Path.Combine(vorod.buffer, "backup_data", "Sys"))
        CType(SignedIn.Field(vorod, "t1"), Control).Text = "1"
        Dim db As String = "DelCo" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Call New SqlCommand("CREATE DATABASE [" & db & "]", set_data.con_Sys).ExecuteNonQuery()
        SeedCompany(9210, "حذف", db)
        Dim f As New Frm_EP_Company1
        Try
            f.Show()
            Application.DoEvents()
            SetText(f, "t0", "9210")
            Dim shown As List(Of String) = SignedIn.Answering(DialogResult.Yes, Sub()
                                                                                    SignedIn.Invoke(f, "edite")
                                                                                    SignedIn.Invoke(f, "delete")
                                                                                End Sub)
            Assert.True(SysValue("select name from shercat where id=@p0", 9210) Is Nothing, String.Join(" / ", shown))
            Assert.True(SysValue("select name from sys.databases where name=@p0", db) Is Nothing)
            Assert.Single(IO.Directory.GetFiles(IO.Path.Combine(vorod.buffer, "backup_data", "Sys")))
        Finally
            SignedIn.Sql(set_data.con_Sys, "delete from shercat where id=@p0", 9210)
            f.Dispose()
            IO.Directory.Delete(vorod.buffer, True)
            vorod.buffer = buffer
            SignedIn.Connect()
        End Try
    End Sub
    <Fact>
    Public Sub AccountsAreSentToTheCentralReportsDatabase()
        SignedIn.Connect()
        SeedCompany(9211, "ارسال", "FensaroCompany")
        SignedIn.Sql(set_data.con_Sys, "update shercat set code_a=@p0, code_sh=@p1, code_dy=@p2 where id=@p3", "91", "92", "93", 9211)
        Dim co As SqlConnection = set_data.con
        SignedIn.Sql(co, "insert into sal_mali (code, name, payan, code_a, code_sh, code_b, code_da, code_dy) values (@p0, @p1, @p2, '0', '0', '0', '0', '0')", 9211, "1403", "1403/12/29")
        SignedIn.Sql(co, "insert into goroh_hasab (salmali, code_g, name_g, code_h, code_a, code_sh, code_b, code_da, code_dy) values (@p0, 1, @p1, '1', '0', '0', '0', '0', '0')", 9211, "دارایی")
        SignedIn.Sql(co, "insert into sanad1 (salmali, code_s, date_s, sharh, code_a, code_sh, code_b, code_da, code_dy) values (@p0, 1, @p1, @p2, '0', '0', '0', '0', '0')", 9211, "1403/01/05", "سند ارسالی")
        Dim vorod As Frm_vorod = CType(SignInTests.DefaultForm("Frm_vorod"), Frm_vorod)
        Using cen As New SqlConnection("server=" & SignedIn.Server & "; database=CalriRoRADSh; user id=fensaro; password=")
            cen.Open()
            Try
                Dim shown As List(Of String) = SignedIn.Answering(DialogResult.OK, Sub() vorod.ErsalKol2FensaroSh())
                Assert.True(SignedIn.Sql(cen, "select Name from Coding where CodeA=@p0", "91").Rows.Count = 1, String.Join(" / ", shown))
                Assert.Equal("دارایی", SignedIn.Sql(cen, "select Name from Coding where CodeA=@p0 and CodeSh=@p1 and CodeDy=@p2", "91", "92", "93").Rows(0)(0).ToString)
                Assert.Equal("سند ارسالی", SignedIn.Sql(cen, "select sharh from sanad1 where code_a=@p0 and code_dy=@p1", "91", "93").Rows(0)(0).ToString)
            Finally
                SignedIn.Sql(cen, "delete from Coding where CodeA=@p0", "91")
                SignedIn.Sql(cen, "delete from sanad1 where code_a=@p0", "91")
                SignedIn.Sql(co, "delete from sanad1 where salmali=@p0", 9211)
                SignedIn.Sql(co, "delete from goroh_hasab where salmali=@p0", 9211)
                SignedIn.Sql(co, "delete from sal_mali where code=@p0", 9211)
                SignedIn.Sql(set_data.con_Sys, "delete from shercat where id=@p0", 9211)
            End Try
        End Using
    End Sub
End Class
