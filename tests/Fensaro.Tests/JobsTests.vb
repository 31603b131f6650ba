Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Fensaro
Imports Fensaro.Tests.SignedIn

''' <summary>One test a job of Fensaro, run from the main window's own item or button after the sign-in.</summary>
Public Class JobsTests
    ''' <summary>A company row of the system database (id, name, database) that a branch test works on.</summary>
    Friend Shared Sub SeedCompany(id As Integer, name As String, db As String)
        Sql(set_data.con_Sys, "delete from shercat where id=@p0", id)
        Sql(set_data.con_Sys, "insert into shercat (id, name, database_name, flag, sabt, pishfarz) values (@p0, @p1, @p2, 0, 1, 0)", id, name, db)
    End Sub

    Friend Shared Function SysValue(text As String, ParamArray values() As Object) As Object
        Dim dt As DataTable = Sql(set_data.con_Sys, text, values)
        Return If(dt.Rows.Count = 0, Nothing, dt.Rows(0)(0))
    End Function

    ' The first sign-in finds no company; the companies item makes one from the template (the
    ' attach and its rename run with no company connection yet) and chooses it. A later start shows
    ' the main window over that company, whose licence id is still empty, and choosing it again
    ' finds its database at the program's version (SetDatabase, run by the wait window).
    <Fact>
    Public Sub CompanyIsMadeFromTheTemplateAndChosen()
        Connect()
        Dim id As Object = SysValue("select id from shercat where database_name=@p0", CompanyDb)
        Assert.NotNull(id)
        Assert.Equal(CInt(id), modPublic.id_shercat)
        Assert.Equal(CompanyDb, set_data.con.Database)
        Assert.Null(SysValue("select name from sys.databases where name=@p0", "FENSAROAllEmpaty"))
        Invoke(Main, "Frm_main_Shown", Main, EventArgs.Empty)
        Dim shown As List(Of String) = Through(Of Frm_EP_Company1)(Field(Main, "ToolStripMenuItem2"), Sub(f) Choose(f, CompanyDb))
        Assert.True("1403008" = CStr(Sql(set_data.con, "select version from Soft_Version").Rows.Cast(Of DataRow).Select(Function(r) r(0)).FirstOrDefault()), String.Join(" / ", shown))
        Assert.Equal("دهیاری آزمایشی", CType(Field(Main, "ToolStripStatusLabel19"), ToolStripItem).Text)
    End Sub

    ' A new company's first choice finds the template's version: the wait window shows no error and
    ' the main window opens on the company.
    <Fact>
    Public Sub NewCompanysFirstChoiceOpensWithoutAnError()
        Connect()
        MakeCompany("دهیاری نو", "FirstChoice")
        Try
            Dim shown As List(Of String) = Through(Of Frm_EP_Company1)(Field(Main, "ToolStripMenuItem2"), Sub(f) Choose(f, "FirstChoice"))
            Assert.True(shown.Count = 0, String.Join(" / ", shown))
            Assert.Equal("FirstChoice", set_data.con.Database)
            Assert.Equal("دهیاری نو", CType(Field(Main, "ToolStripStatusLabel19"), ToolStripItem).Text)
        Finally
            Through(Of Frm_EP_Company1)(Field(Main, "ToolStripMenuItem2"), Sub(f) Choose(f, CompanyDb))
        End Try
    End Sub

    ' A company whose version table is empty gets the program's version at its choice, and the
    ' upgrade goes on past it: the wait window shows no error.
    <Fact>
    Public Sub CompanyWithAnEmptyVersionTableIsChosenWithoutAnError()
        Connect()
        Sql(set_data.con, "delete from Soft_Version")
        Try
            Dim shown As List(Of String) = Through(Of Frm_EP_Company1)(Field(Main, "ToolStripMenuItem2"), Sub(f) Choose(f, CompanyDb))
            Assert.True(shown.Count = 0, String.Join(" / ", shown))
            Assert.Equal("1403008", CStr(Sql(set_data.con, "select version from Soft_Version").Rows(0)(0)))
        Finally
            If Sql(set_data.con, "select version from Soft_Version").Rows.Count = 0 Then Sql(set_data.con, "insert into Soft_Version (version) values ('1403008')")
        End Try
    End Sub

    ' A user saved from the users item gets the sign-in row and the accounting rights row; deleting
    ' the user removes both.
    <Fact>
    Public Sub UserIsSavedAndDeletedWithItsAccountingRights()
        Connect()
        Sql(set_data.con_Sys, "delete from User_Sys where code=@p0", 905)
        Sql(set_data.con_Sys, "delete from Vorod_mali where code=@p0", 905)
        Dim item As Object = Field(Main, "ToolStripMenuItem7")
        Dim shown As List(Of String) = Through(Of Frm_K_User)(item, Sub(f)
                                                                       SetText(f, "TextBox1", "905")
                                                                       SetText(f, "TextBox2", "کاربر آزمایشی")
                                                                       SetText(f, "TextBox3", "رمز1")
                                                                       Press(Field(f, "ToolStripButton18"))
                                                                   End Sub)
        Dim row As DataTable = Sql(set_data.con_Sys, "select name, ramze from User_Sys where code=@p0", 905)
        Assert.True(row.Rows.Count = 1, String.Join(" / ", shown))
        Assert.Equal("کاربر آزمایشی", row.Rows(0)("name").ToString.Trim)
        Assert.Equal("رمز1", Encrypt.DecryptText(row.Rows(0)("ramze").ToString, "alid"))
        Assert.Equal(1, Sql(set_data.con_Sys, "select code from Vorod_mali where code=@p0", 905).Rows.Count)
        shown = Through(Of Frm_K_User)(item, Sub(f)
                                                 SetText(f, "TextBox1", "905")
                                                 Press(Field(f, "ToolStripButton20"))
                                             End Sub)
        Assert.True(Sql(set_data.con_Sys, "select code from User_Sys where code=@p0", 905).Rows.Count = 0, String.Join(" / ", shown))
        Assert.Equal(0, Sql(set_data.con_Sys, "select code from Vorod_mali where code=@p0", 905).Rows.Count)
    End Sub

    ' The password a user was given in the users window is the one the change asks for.
    <Fact>
    Public Sub UserChangesItsOwnPassword()
        Connect()
        Sql(set_data.con_Sys, "delete from User_Sys where code=@p0", 9102)
        Sql(set_data.con_Sys, "insert into User_Sys (code, name, ramze, GFaal) values (@p0, @p1, @p2, 0)", 9102, "کاربر", Encrypt.EncryptText("old", "alid"))
        Try
            Dim shown As List(Of String) = Through(Of Frm_takheir_ramze_karbar)(Field(Main, "ToolStripMenuItem4"), Sub(f)
                                                                                                                     SetText(f, "TextBox1", "9102")
                                                                                                                     SetText(f, "TextBox3", "old")
                                                                                                                     SetText(f, "TextBox4", "new")
                                                                                                                     Press(Field(f, "SaveToolStripButton"))
                                                                                                                 End Sub, DialogResult.OK)
            Dim ramze As String = SysValue("select ramze from User_Sys where code=@p0", 9102).ToString
            Assert.True(Encrypt.DecryptText(ramze, "alid") = "new", String.Join(" / ", shown))
        Finally
            Sql(set_data.con_Sys, "delete from User_Sys where code=@p0", 9102)
        End Try
    End Sub

    <Fact>
    Public Sub ProgramSettingsAreSavedForTheChosenCompany()
        Connect()
        Through(Of Frm_tanzimat)(Field(Main, "تنضیماتToolStripMenuItem"), Sub(f)
                                                                              SetText(f, "t1", "/tmp/backups")
                                                                              CType(Field(f, "c2"), CheckBox).Checked = True
                                                                              CType(Field(f, "N1"), NumericUpDown).Value = 12
                                                                              Press(Field(f, "ButtonSave"))
                                                                          End Sub, DialogResult.OK)
        Dim row As DataTable = Sql(set_data.con_Sys, "select PatchBakUp, BakupNoe, BakupNoeF, SizeFont from shercat where id=@p0", modPublic.id_shercat)
        Assert.Equal("/tmp/backups", row.Rows(0)("PatchBakUp").ToString)
        Assert.Equal(0, CInt(row.Rows(0)("BakupNoe")))
        Assert.Equal(1, CInt(row.Rows(0)("BakupNoeF")))
        Assert.Equal(12, CInt(row.Rows(0)("SizeFont")))
    End Sub

    ' The treasury opens the accounting on the chosen company once the licence lists it (shercat.SystemKh).
    <Fact>
    Public Sub TreasuryOpensTheAccountingOfTheChosenCompany()
        Connect()
        Licensed(1, "SystemKh")
        Dim texts As New List(Of String)
        Dim shown As List(Of String) = Through(Of Form)(Field(Main, "ButtonX13"), Sub(f) texts.AddRange(f.Controls.Cast(Of Control).Select(Function(c) c.Text.Trim)), DialogResult.OK, "Form_Main_mali_a1")
        Assert.True(texts.Contains("دهیاری آزمایشی"), String.Join(" | ", texts) & " // " & String.Join(" / ", shown))
    End Sub

    ' The consolidated reports open on the central reports database (modPublic.conRAD) for a user
    ' given a province in the users window's village access.
    <Fact>
    Public Sub ConsolidatedReportsOpen()
        Connect()
        Licensed(1, "SystemGT")
        Sql(set_data.con_Sys, "delete from UserD where Id=@p0", 1)
        Sql(set_data.con_Sys, "insert into UserD (Id, Sath, code_a, code_sh, code_b, code_da, code_dy) values (@p0, 1, @p1, '0', '0', '0', '0')", 1, "03")
        ' The central system database lists the company whose reports it holds.
        Using central As New SqlConnection("server=" & Server & "; database=CalriRoRADSys; user id=fensaro; password=")
            central.Open()
            Sql(central, "delete from shercat where id=@p0", 1)
            Sql(central, "insert into shercat (id, name, database_name) values (@p0, @p1, @p2)", 1, "گزارشات تجمیعی", "CalriRoRAD")
        End Using
        Dim shown As List(Of String) = Through(Of Form)(Field(Main, "ButtonGdeh1"), Nothing, DialogResult.OK, "SelbeTo.Frm_main")
        Assert.True(modPublic.conRAD.State = ConnectionState.Open, String.Join(" / ", shown))
        Assert.Equal("CalriRoRAD", modPublic.conRAD.Database)
    End Sub

    ' A village's accounting asks for the village first when the company holds none.
    <Fact>
    Public Sub VillageAccountingAsksForTheVillageFirst()
        Connect()
        Licensed(3)
        Dim shown As List(Of String) = Through(Of Form)(Field(Main, "BtnHesabDeh"), Nothing, DialogResult.OK, "Form_Tarif_Deh")
        Assert.True(Main.Visible, String.Join(" / ", shown))
    End Sub

    ' The village information (Bravara) also asks for the village first when the company holds none.
    <Fact>
    Public Sub VillageInformationAsksForTheVillageFirst()
        Connect()
        Licensed(3, "system_InfoDeh")
        Dim shown As List(Of String) = Through(Of Form)(Field(Main, "BtnModiriatDeh"), Nothing, DialogResult.OK, "Form_Tarif_Deh")
        Assert.True(Main.Visible, String.Join(" / ", shown))
    End Sub

    ' The payroll asks once for the date the system starts from, stores it for the company and
    ' opens the payroll on it.
    <Fact>
    Public Sub PayrollAsksForTheSystemDateAndOpens()
        Connect()
        Licensed(1, "system_payrol")
        Sql(set_data.con_Sys, "update shercat set date_system=NULL where id=@p0", modPublic.id_shercat)
        Dim texts As New List(Of String)
        Dim payroll As Timer = WhenOpen("Frm_Main_payroll", texts)
        Try
            Dim shown As List(Of String) = Through(Of Frm_Sabt_date_system)(Field(Main, "BtnHogog"), Sub(f)
                                                                                                     SetText(f, "t1", "14030101")
                                                                                                     Press(Field(f, "ToolStripButton10"))
                                                                                                 End Sub)
            Assert.Equal("1403/01/01", SysValue("select date_system from shercat where id=@p0", modPublic.id_shercat).ToString)
            Assert.True(texts.Contains("حقوق دستمزد"), String.Join(" | ", texts) & " // " & String.Join(" / ", shown))
        Finally
            payroll.Stop()
        End Try
    End Sub

    ' The village portal item (admin only, so run as its click runs) sends this year's vouchers of
    ' the village to the central reports database, with no accounting window opened before.
    <Fact>
    Public Sub VillageVouchersAreSentToTheCentralReportsDatabase()
        Connect()
        Licensed(3)
        Dim year As String = Mid(MiladiToShamsi.tabdil(modPublic.dRemoteDate.Year, modPublic.dRemoteDate.Month, modPublic.dRemoteDate.Day), 1, 4)
        Dim co As SqlConnection = set_data.con
        ' The village as its definition window registers it, its fiscal year and a voucher.
        For Each q As String In {"insert into astan (code_a, name_a) values ('03', N'آذربایجان شرقی')",
                                 "insert into shahrastan (code_a, code_sh, name_sh) values ('03', '01', N'تبریز')",
                                 "insert into bakhsh (code_a, code_sh, code_b, name_b) values ('03', '01', '01', N'مرکزی')",
                                 "insert into dahastan (code_a, code_sh, code_b, code_da, name_da) values ('03', '01', '01', '01', N'دهستان')",
                                 "insert into dehyari (code_a, code_sh, code_b, code_da, code_dy, name_dy, sabt) values ('03', '01', '01', '01', '07', N'روستا', '1')"}
            Sql(co, q)
        Next
        Sql(co, "insert into sal_mali (code, name, shoro, payan, code_a, code_sh, code_b, code_da, code_dy) values (9301, @p0, @p1, @p2, '03', '01', '01', '01', '07')", year, year & "/01/01", year & "/12/29")
        Sql(co, "insert into sanad1 (noe,salmali,code_s,Atf,date_s,sharh,taraz,sabt_m,sabt_g,code_a,code_sh,code_b,code_da,code_dy,Creator,Ersal) values (0, 9301, 1, 1, @p0, @p1, 0, 0, 0, '03', '01', '01', '01', '07', @p2, 0)", year & "/01/05", "سند روستا", "کاربر : مدیر سیستم")
        Using cen As New SqlConnection("server=" & Server & "; database=CalriRoRAD; user id=fensaro; password=")
            cen.Open()
            Try
                Dim shown As List(Of String) = Answering(DialogResult.Yes, Sub() Invoke(Main, "ارسالبهسامانهدهیاریToolStripMenuItem_Click", Nothing, EventArgs.Empty))
                Dim sent As DataTable = Sql(cen, "select sharh, salmali from sanad1 where code_a=@p0 and code_dy=@p1", "03", "07")
                Assert.True(sent.Rows.Count = 1, String.Join(" / ", shown))
                Assert.Equal("سند روستا", sent.Rows(0)("sharh").ToString)
                Assert.Equal(CInt(year), CInt(sent.Rows(0)("salmali")))
            Finally
                ' The send also writes the village's year and sending; the consolidated reports read every year there.
                For Each t As String In {"sanad1", "sal_mali", "Ersal"}
                    Sql(cen, "delete from " & t & " where code_a=@p0", "03")
                Next
                For Each t As String In {"astan", "shahrastan", "bakhsh", "dahastan", "dehyari"}
                    Sql(co, "delete from " & t & " where code_a='03'")
                Next
                Sql(co, "delete from sanad1 where salmali=9301")
                Sql(co, "delete from sal_mali where code=9301")
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsTheProgramsVersion()
        Connect()
        Dim label As String = ""
        Through(Of Frm_darbare)(Field(Main, "ToolStripMenuItem13"), Sub(f) label = CType(Field(f, "LabelX4"), Control).Text)
        Assert.Contains(modPublic.Version, label)
    End Sub
    ' In the users window, the municipal accounting button opens the accounting rights; ticking a
    ' group there grants its rights, which the user's save stores with the user.
    <Fact>
    Public Sub AccountingRightsOfAUserAreStored()
        Connect()
        Licensed(1)
        Sql(set_data.con_Sys, "delete from User_Sys where code=@p0", 906)
        Sql(set_data.con_Sys, "delete from Vorod_mali where code=@p0", 906)
        Try
            Dim ticked As Boolean = False
            Dim shown As List(Of String) = Through(Of Frm_K_User)(Field(Main, "ToolStripMenuItem7"), Sub(f)
                SetText(f, "TextBox1", "906")
                SetText(f, "TextBox2", "کاربر مالی")
                SetText(f, "TextBox3", "1")
                Through(Of Frm_tarif_karbar_mali)(Field(f, "ButtonX1"), Sub(r)
                                                                         ' The cheque book report ticked, then unticked again.
                                                                         PickGroup(r, "گزارش دسته چکها")
                                                                         Tick(Field(r, "CheckBox1"))
                                                                         Tick(Field(r, "CheckBox1"))
                                                                         PickGroup(r, "اطلاعات پایه")
                                                                         Tick(Field(r, "CheckBox1"))
                                                                         ticked = CType(Field(r, "CheckBox1"), CheckBox).Checked
                                                                     End Sub)
                Press(Field(f, "ToolStripButton18"))
            End Sub)
            Assert.True(ticked)
            Dim row As DataTable = Sql(set_data.con_Sys, "select name, a3, a9, a38 from Vorod_mali where code=@p0", 906)
            Assert.True(row.Rows.Count = 1, String.Join(" / ", shown))
            Assert.Equal("کاربر مالی", row.Rows(0)("name").ToString.Trim)
            Assert.True(CBool(row.Rows(0)("a3")))
            Assert.False(CBool(row.Rows(0)("a9")))
            Assert.False(CBool(row.Rows(0)("a38")))
        Finally
            Sql(set_data.con_Sys, "delete from Vorod_mali where code=@p0", 906)
            Sql(set_data.con_Sys, "delete from User_Sys where code=@p0", 906)
        End Try
    End Sub

    ' The companies window renames a company it made: Edit, the new name, Save; its database stays.
    <Fact>
    Public Sub CompanyIsRenamed()
        SignedIn.Connect()
        MakeCompany("نام قدیم", "RenamedCo")
        Dim shown As List(Of String) = Through(Of Frm_EP_Company1)(Field(Main, "ToolStripMenuItem2"), Sub(f)
                                                                                                         Pick(f, "RenamedCo")
                                                                                                         Press(Field(f, "EditToolStripButton"))
                                                                                                         SetText(f, "t1", "نام تازه")
                                                                                                         Press(Field(f, "SaveToolStripButton"))
                                                                                                     End Sub)
        SignedIn.Connect()
        Dim row As DataTable = SignedIn.Sql(set_data.con_Sys, "select name, database_name, flag from shercat where database_name=@p0", "RenamedCo")
        Assert.True(row.Rows.Count = 1 AndAlso "نام تازه" = row.Rows(0)("name").ToString.Trim, String.Join(" / ", shown))
        Assert.False(CBool(row.Rows(0)("flag")))
    End Sub

    ' A new company's address, typed in its address window before the save, is kept under the
    ' company's own id.
    <Fact>
    Public Sub NewCompanysAddressIsKeptUnderItsId()
        SignedIn.Connect()
        If IO.Directory.Exists(IO.Path.Combine(BinFolder, "Data", "AddressCo")) Then IO.Directory.Delete(IO.Path.Combine(BinFolder, "Data", "AddressCo"), True)
        Dim shown As List(Of String) = Through(Of Frm_EP_Company1)(Field(Main, "ToolStripMenuItem2"), Sub(f)
                                                                                                         SetText(f, "t1", "دهیاری نشانی")
                                                                                                         SetText(f, "t2", "AddressCo")
                                                                                                         Through(Of Frm_EP_Address)(Field(f, "Address"), Sub(a) SetText(a, "t1", "فارس"))
                                                                                                         Press(Field(f, "SaveToolStripButton"))
                                                                                                     End Sub)
        Dim id As Object = SysValue("select id from shercat where database_name=@p0", "AddressCo")
        Assert.True(id IsNot Nothing, String.Join(" / ", shown))
        Assert.Equal("فارس", CStr(SysValue("select ostan from Address_shercat where id_shercat=@p0", id)).Trim)
    End Sub

    ' Marking a company the default one in the companies window leaves the one marked before it
    ' no longer the default, so the start opens the last one marked.
    <Fact>
    Public Sub OnlyTheCompanyMarkedLastIsTheDefault()
        SignedIn.Connect()
        Try
            For Each db As String In {"DefaultOne", "DefaultTwo"}
                If IO.Directory.Exists(IO.Path.Combine(BinFolder, "Data", db)) Then IO.Directory.Delete(IO.Path.Combine(BinFolder, "Data", db), True)
                Through(Of Frm_EP_Company1)(Field(Main, "ToolStripMenuItem2"), Sub(f)
                                                                                  SetText(f, "t1", "دهیاری " & db)
                                                                                  SetText(f, "t2", db)
                                                                                  Tick(Field(f, "CheckBox1"))
                                                                                  Press(Field(f, "SaveToolStripButton"))
                                                                              End Sub)
            Next
            Assert.True(CBool(SysValue("select pishfarz from shercat where database_name=@p0", "DefaultTwo")))
            Assert.False(CBool(SysValue("select pishfarz from shercat where database_name=@p0", "DefaultOne")))
        Finally
            Sql(set_data.con_Sys, "update shercat set pishfarz=0")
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

    ' Deleting a company the companies window made (Edit, then Delete) backs its database up into
    ' the program folder's backup_data\Sys, drops it and removes the company.
    <Fact>
    Public Sub DeletedCompanyIsBackedUpAndItsDatabaseDropped()
        SignedIn.Connect()
        MakeCompany("حذف", "DeletedCo")
        SignedIn.Connect()
        Dim vorod As Frm_vorod = CType(SignInTests.DefaultForm("Frm_vorod"), Frm_vorod)
        Dim buffer As String = vorod.buffer
        vorod.buffer = IO.Path.Combine(IO.Path.GetTempPath(), "fensaro_buf_" & Guid.NewGuid().ToString("N").Substring(0, 6))
        IO.Directory.CreateDirectory(IO.Path.Combine(vorod.buffer, "backup_data", "Sys"))
        Try
            Dim shown As List(Of String) = Through(Of Frm_EP_Company1)(Field(Main, "ToolStripMenuItem2"), Sub(f)
                                                                                                             Pick(f, "DeletedCo")
                                                                                                             Press(Field(f, "EditToolStripButton"))
                                                                                                             Press(Field(f, "DeleteToolStripButton"))
                                                                                                         End Sub)
            Assert.True(SysValue("select name from shercat where database_name=@p0", "DeletedCo") Is Nothing, String.Join(" / ", shown))
            Assert.True(SysValue("select name from sys.databases where name=@p0", "DeletedCo") Is Nothing)
            Assert.Single(IO.Directory.GetFiles(IO.Path.Combine(vorod.buffer, "backup_data", "Sys")))
        Finally
            IO.Directory.Delete(vorod.buffer, True)
            vorod.buffer = buffer
            SignedIn.Connect()
        End Try
    End Sub
    ' The send item for municipalities (admin only, so run as its click runs) sends the chart and a
    ' voucher as the accounting enters it to the central reports database under the company's codes.
    <Fact>
    Public Sub AccountsAreSentToTheCentralReportsDatabase()
        SignedIn.Connect()
        SignedIn.Sql(set_data.con_Sys, "update shercat set code_a=@p0, code_sh=@p1, code_dy=@p2 where id=@p3", "91", "92", "93", modPublic.id_shercat)
        Dim co As SqlConnection = set_data.con
        SignedIn.Sql(co, "insert into sal_mali (code, name, payan, code_a, code_sh, code_b, code_da, code_dy) values (@p0, @p1, @p2, '0', '0', '0', '0', '0')", 9211, "1403", "1403/12/29")
        SignedIn.Sql(co, "insert into goroh_hasab (salmali, code_g, name_g, code_h, code_a, code_sh, code_b, code_da, code_dy) values (@p0, 1, @p1, '1', '0', '0', '0', '0', '0')", 9211, "دارایی")
        SignedIn.Sql(co, "insert into sanad1 (noe,salmali,code_s,Atf,date_s,sharh,taraz,sabt_m,sabt_g,code_a,code_sh,code_b,code_da,code_dy,Creator,Ersal) values (0, @p0, 1, 1, @p1, @p2, 0, 0, 0, '0', '0', '0', '0', '0', @p3, 0)", 9211, "1403/01/05", "سند ارسالی", "کاربر : مدیر سیستم")
        SignedIn.Sql(co, "insert into sanad2 (salmali,code_s,r,mab_bad,mab_bas,shomare,code_a,code_sh,code_b,code_da,code_dy,sh_fish,sharh_articl,Ersal) values (@p0, 1, 1, 0, 0, 0, '0', '0', '0', '0', '0', 0, @p1, 0)", 9211, "")
        Using cen As New SqlConnection("server=" & SignedIn.Server & "; database=CalriRoRADSh; user id=fensaro; password=")
            cen.Open()
            Try
                Dim shown As List(Of String) = SignedIn.Answering(DialogResult.OK, Sub() Invoke(Main, "ارسالشهرداریآذربایجانشرقیToolStripMenuItem_Click", Nothing, EventArgs.Empty))
                Assert.True(SignedIn.Sql(cen, "select Name from Coding where CodeA=@p0", "91").Rows.Count = 1, String.Join(" / ", shown))
                Assert.Equal("دارایی", SignedIn.Sql(cen, "select Name from Coding where CodeA=@p0 and CodeSh=@p1 and CodeDy=@p2", "91", "92", "93").Rows(0)(0).ToString)
                Assert.Equal("سند ارسالی", SignedIn.Sql(cen, "select sharh from sanad1 where code_a=@p0 and code_dy=@p1", "91", "93").Rows(0)(0).ToString)
            Finally
                SignedIn.Sql(cen, "delete from Coding where CodeA=@p0", "91")
                SignedIn.Sql(cen, "delete from sanad1 where code_a=@p0", "91")
                SignedIn.Sql(co, "delete from sanad1 where salmali=@p0", 9211)
                SignedIn.Sql(co, "delete from goroh_hasab where salmali=@p0", 9211)
                SignedIn.Sql(co, "delete from sal_mali where code=@p0", 9211)
                SignedIn.Sql(co, "delete from sanad2 where salmali=@p0", 9211)
                SignedIn.Sql(set_data.con_Sys, "update shercat set code_a=NULL, code_sh=NULL, code_dy=NULL where id=@p0", modPublic.id_shercat)
            End Try
        End Using
    End Sub

    ' Sent one voucher at a time (Frm_vorod.Ersal), a voucher is marked sent in the company
    ' (ErsalFensaro), so the next send leaves it out.
    <Fact>
    Public Sub VoucherSentOneAtATimeIsMarkedSent()
        SignedIn.Connect()
        SignedIn.Sql(set_data.con_Sys, "update shercat set code_a=@p0, code_sh=@p1, code_dy=@p2 where id=@p3", "91", "92", "93", modPublic.id_shercat)
        Dim vorod As Frm_vorod = CType(SignInTests.DefaultForm("Frm_vorod"), Frm_vorod)
        Dim co As SqlConnection = set_data.con
        SignedIn.Sql(co, "insert into sal_mali (code, name, payan, code_a, code_sh, code_b, code_da, code_dy) values (@p0, @p1, @p2, '0', '0', '0', '0', '0')", 9212, "1403", "1403/12/29")
        SignedIn.Sql(co, "insert into sanad1 (noe,salmali,code_s,Atf,date_s,sharh,taraz,sabt_m,sabt_g,code_a,code_sh,code_b,code_da,code_dy,Creator,Ersal,ErsalFensaro) values (0, @p0, 1, 1, @p1, @p2, 0, 0, 0, '0', '0', '0', '0', '0', @p3, 0, 0)", 9212, "1403/01/05", "سند تکی", "کاربر : مدیر سیستم")
        SignedIn.Sql(co, "insert into sanad2 (salmali,code_s,r,mab_bad,mab_bas,shomare,code_a,code_sh,code_b,code_da,code_dy,sh_fish,sharh_articl,Ersal) values (@p0, 1, 1, 0, 0, 0, '0', '0', '0', '0', '0', 0, @p1, 0)", 9212, "")
        Using cen As New SqlConnection("server=" & SignedIn.Server & "; database=CalriRoRADSh; user id=fensaro; password=")
            cen.Open()
            vorod.Ersal = True
            Try
                Dim shown As List(Of String) = SignedIn.Answering(DialogResult.OK, Sub() Invoke(Main, "ارسالشهرداریآذربایجانشرقیToolStripMenuItem_Click", Nothing, EventArgs.Empty))
                Assert.True(SignedIn.Sql(cen, "select sharh from sanad1 where code_a=@p0 and code_dy=@p1", "91", "93").Rows.Count = 1, String.Join(" / ", shown))
                Assert.Equal(1, CInt(SignedIn.Sql(co, "select ErsalFensaro from sanad1 where salmali=@p0", 9212).Rows(0)(0)))
            Finally
                vorod.Ersal = False
                For Each t As String In {"Coding", "sanad1", "sanad2"}
                    SignedIn.Sql(cen, "delete from " & t & If(t = "Coding", " where CodeA=@p0", " where code_a=@p0"), "91")
                Next
                For Each t As String In {"sanad1", "sanad2", "sal_mali"}
                    SignedIn.Sql(co, "delete from " & t & If(t = "sal_mali", " where code=@p0", " where salmali=@p0"), 9212)
                Next
                SignedIn.Sql(set_data.con_Sys, "update shercat set code_a=NULL, code_sh=NULL, code_dy=NULL where id=@p0", modPublic.id_shercat)
            End Try
        End Using
    End Sub
End Class
