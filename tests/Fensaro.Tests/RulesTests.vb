Imports System.Windows.Forms
Imports Fensaro

Public Class RulesTests
    <Theory>
    <InlineData(2024, 3, 20, "1403/01/01")>
    <InlineData(2023, 3, 20, "1401/12/29")>
    <InlineData(2025, 3, 20, "1403/12/30")>
    <InlineData(2026, 12, 14, "1405/09/23")>
    Public Sub GregorianDatesBecomeShamsiText(y As Integer, m As Integer, d As Integer, shamsi As String)
        Assert.Equal(shamsi, MiladiToShamsi.tabdil(y, m, d))
    End Sub

    <Fact>
    Public Sub SignInPasswordMatchesTheSeededUserOnlyWhenRight()
        SignedIn.Connect()
        Dim stored As String = objDbfunctions.FunQry_Sys("select ramze from User_Sys where code=1 and GFaal='0'", ClsFunction.DataType.DataTable).Rows(0)(0).ToString
        Assert.Equal(stored, Encrypt.EncryptText("1", "alid"))
        Assert.NotEqual(stored, Encrypt.EncryptText("2", "alid"))
        Assert.Equal("1", Encrypt.DecryptText(stored, "alid"))
        Assert.Equal("", Encrypt.DecryptText("not a cipher text", "alid"))
    End Sub
End Class

''' <summary>The checks the jobs make before they write: each refuses and leaves the data as it was.</summary>
Public Class RefusalTests
    Private Shared Sub SetText(f As Object, name As String, text As String)
        CType(SignedIn.Field(f, name), Control).Text = text
    End Sub

    <Fact>
    Public Sub SignInWithAWrongPasswordIsRefused()
        SignedIn.Connect()
        Dim vorod As Frm_vorod = CType(SignInTests.DefaultForm("Frm_vorod"), Frm_vorod)
        modPublic.user_name = ""
        SetText(vorod, "t1", "1")
        SetText(vorod, "t3", "2")
        Dim shown As List(Of String) = SignedIn.Answering(DialogResult.OK, Sub() SignedIn.Invoke(vorod, "ButtonX3_Click", Nothing, EventArgs.Empty))
        Assert.Equal("", modPublic.user_name)
        Assert.Contains("کد کاربری یا رمز عبور صحیح نمی باشد", shown)
        SignedIn.SignIn("1", "1")
    End Sub

    <Fact>
    Public Sub AWrongActivationCodeIsRefused()
        SignedIn.Connect()
        set_data.code_karbar = 0
        Dim f As New Frm_test_karbar
        Try
            SetText(f, "TextBox1", "12345")
            SetText(f, "TextBox2", "not the code")
            Dim shown As List(Of String) = SignedIn.Answering(DialogResult.OK, Sub() SignedIn.Invoke(f, "Button1_Click", Nothing, EventArgs.Empty))
            Assert.Equal({"کد فعالسازی نامعتبر می باشد"}, shown.ToArray)
            Assert.Equal(0, set_data.code_karbar)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub UserWithIncomingLettersIsNotDeleted()
        SignedIn.Connect()
        SignedIn.Sql(set_data.con_Sys, "delete from User_Sys where code=@p0", 902)
        SignedIn.Sql(set_data.con_Sys, "insert into User_Sys (code, name, ramze, GFaal) values (@p0, @p1, @p2, 0)", 902, "دبیر", Encrypt.EncryptText("1", "alid"))
        SignedIn.Sql(set_data.con, "insert into d_namevarde (code_karbar, mozo) values (@p0, @p1)", 902, "نامه")
        Dim f As New Frm_K_User
        Try
            SetText(f, "TextBox1", "902")
            Dim shown As List(Of String) = SignedIn.Answering(DialogResult.Yes, Sub() SignedIn.Invoke(f, "delete"))
            Assert.Contains("برای کاربر فوق نامه وارده ثبت شده است", shown)
            Assert.Equal(1, SignedIn.Sql(set_data.con_Sys, "select code from User_Sys where code=@p0", 902).Rows.Count)
        Finally
            SignedIn.Sql(set_data.con, "delete from d_namevarde where code_karbar=@p0", 902)
            SignedIn.Sql(set_data.con_Sys, "delete from User_Sys where code=@p0", 902)
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub PasswordIsNotChangedWithoutTheRightOldOne()
        SignedIn.Connect()
        Dim stored As String = Encrypt.EncryptText("old", "alid")
        SignedIn.Sql(set_data.con_Sys, "delete from User_Sys where code=@p0", 903)
        SignedIn.Sql(set_data.con_Sys, "insert into User_Sys (code, name, ramze, GFaal) values (@p0, @p1, @p2, 0)", 903, "کاربر", stored)
        Dim f As New Frm_takheir_ramze_karbar
        Try
            SetText(f, "TextBox1", "903")
            SetText(f, "TextBox2", "کاربر")
            SetText(f, "TextBox3", "wrong")
            SetText(f, "TextBox4", "new")
            Dim shown As List(Of String) = SignedIn.Answering(DialogResult.OK, Sub() SignedIn.Invoke(f, "sabt_a"))
            Assert.Contains("!لطفا اطلاعات را صحیح وارد نمایید", shown)
            Assert.Equal(stored, JobsTests.SysValue("select ramze from User_Sys where code=@p0", 903).ToString)
        Finally
            SignedIn.Sql(set_data.con_Sys, "delete from User_Sys where code=@p0", 903)
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SystemDateThatIsNoDateIsRefused()
        SignedIn.Connect()
        JobsTests.SeedCompany(9301, "تاریخ", "Co9301")
        Dim f As New Frm_Sabt_date_system With {.id_shercat = 9301}
        Try
            SetText(f, "t1", "14031340")
            Dim shown As List(Of String) = SignedIn.Answering(DialogResult.Yes, Sub() SignedIn.Invoke(f, "sabt"))
            Assert.Contains("لطفا تاریخ را صحیح وارد نمائید", shown)
            Assert.True(IsDBNull(JobsTests.SysValue("select date_system from shercat where id=@p0", 9301)))
        Finally
            SignedIn.Sql(set_data.con_Sys, "delete from shercat where id=@p0", 9301)
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SettingsNeedAChosenCompany()
        SignedIn.Connect()
        Dim chosen As Integer = modPublic.id_shercat
        modPublic.id_shercat = 0
        Dim f As New Frm_tanzimat
        Try
            Dim shown As List(Of String) = SignedIn.Answering(DialogResult.OK, Sub() SignedIn.Invoke(f, "sabt"))
            Assert.Equal({"لطفا شرکت مورد نظر را انتخاب نمایید"}, shown.ToArray)
        Finally
            modPublic.id_shercat = chosen
            f.Dispose()
        End Try
    End Sub

    ' A company that another user opened for editing in the companies window is refused here.
    <Fact>
    Public Sub CompanyOpenedByAnotherUserIsNotEdited()
        SignedIn.Connect()
        SignedIn.MakeCompany("قفل شده", "LockedCo")
        SignedIn.Connect()
        Dim saveOpen As Boolean = True
        Dim shown As List(Of String) = SignedIn.Through(Of Frm_EP_Company1)(SignedIn.Field(SignedIn.Main, "ToolStripMenuItem2"),
            Sub(f)
                SignedIn.Pick(f, "LockedCo")
                ' Meanwhile the other user's companies window opens the same company for editing.
                Dim other As New Frm_EP_Company1
                Try
                    other.Show()
                    Application.DoEvents()
                    SignedIn.Pick(other, "LockedCo")
                    SignedIn.Press(SignedIn.Field(other, "EditToolStripButton"))
                Finally
                    other.Dispose()
                End Try
                SignedIn.Press(SignedIn.Field(f, "EditToolStripButton"))
                saveOpen = CType(SignedIn.Field(f, "SaveToolStripButton"), ToolStripButton).Enabled
            End Sub)
        Assert.Contains("اطلاعات فوق توسط کاربر دیگری باز شده است", shown)
        Assert.False(saveOpen)
    End Sub

    <Fact>
    Public Sub NewCompanyNeedsALatinDatabaseName()
        SignedIn.Connect()
        Dim f As New Frm_EP_Company1
        Try
            f.Show()
            Application.DoEvents()
            SetText(f, "t1", "شرکت")
            SetText(f, "t2", "پایگاه")
            Dim before As Integer = SignedIn.Sql(set_data.con_Sys, "select id from shercat").Rows.Count
            Dim shown As List(Of String) = SignedIn.Answering(DialogResult.Yes, Sub() SignedIn.Invoke(f, "sabt"))
            Assert.Contains("لطفا نام پایگاه داده را با حروف لاتین وارد نمایید", shown)
            Assert.Equal(before, SignedIn.Sql(set_data.con_Sys, "select id from shercat").Rows.Count)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SecretariatPersonNeedsAName()
        SignedIn.Connect()
        SignedIn.Sql(set_data.con, "delete from d_shakhs_boronsazmani where code_sh=@p0", "0000000078")
        Dim f As New Frm_jadavele_paye_sazman
        Try
            f.Show()
            Application.DoEvents()
            Dim tabs As DevComponents.DotNetBar.TabControl = CType(SignedIn.Field(f, "TabControl1"), DevComponents.DotNetBar.TabControl)
            tabs.SelectedTab = tabs.Tabs.Cast(Of DevComponents.DotNetBar.TabItem).First(Function(t) t.Name = "TabItem5")
            SetText(f, "te1", "78")
            SetText(f, "te3", "")
            Dim shown As List(Of String) = SignedIn.Answering(DialogResult.Yes, Sub() SignedIn.Invoke(f, "sabt_k"))
            Assert.Equal({"لطفا نام را وارد نمائید"}, shown.ToArray)
            Assert.Equal(0, SignedIn.Sql(set_data.con, "select code_sh from d_shakhs_boronsazmani where code_sh=@p0", "0000000078").Rows.Count)
        Finally
            f.Dispose()
        End Try
    End Sub
End Class

''' <summary>The other ways the backup job takes: partial (differential) and at closing.</summary>
Public Class BackupBranchTests
    ' Exit (خروج) of a company with no backup path asks for it in the settings; once they close,
    ' the wait window closes and the main window stays open, the closing cancelled.
    <Fact>
    Public Sub ExitWithNoBackupPathAsksForItAndStaysOpen()
        SignedIn.Connect()
        SignedIn.MakeCompany("بی مسیر", "NoPathCo")
        Dim stuck As Boolean = False
        Dim ticks As Integer = 0
        ' A wait window still up some seconds after the settings closed is recorded and closed.
        Dim watch As New Timer With {.Interval = 200}
        AddHandler watch.Tick, Sub()
                                   If Application.OpenForms.OfType(Of Frm_tanzimat).Any(Function(x) x.Visible) Then ticks = 0 : Return
                                   ticks += 1
                                   Dim wait As SplashScreen10 = Application.OpenForms.OfType(Of SplashScreen10).FirstOrDefault(Function(x) x.Visible)
                                   If wait Is Nothing OrElse ticks < 15 Then Return
                                   stuck = True
                                   wait.Close()
                               End Sub
        Try
            SignedIn.Through(Of Frm_EP_Company1)(SignedIn.Field(SignedIn.Main, "ToolStripMenuItem2"), Sub(f) SignedIn.Choose(f, "NoPathCo"))
            watch.Start()
            Dim shown As List(Of String) = SignedIn.Through(Of Frm_tanzimat)(SignedIn.Field(SignedIn.Main, "ToolStripMenuItem16"), Nothing, DialogResult.OK)
            Assert.Contains("لطفا مسیر تهیه نسخه پشتیبان را انتخاب نمایید", shown)
            Assert.False(stuck, "the wait window stayed / " & String.Join(" / ", shown))
            Assert.True(SignedIn.Main.Visible)
        Finally
            watch.Stop()
            SignedIn.Through(Of Frm_EP_Company1)(SignedIn.Field(SignedIn.Main, "ToolStripMenuItem2"), Sub(f) SignedIn.Choose(f, SignedIn.CompanyDb))
        End Try
    End Sub

    ' Exit (خروج) of a company with a backup path writes the backup there, marks it done (Bakup 1,
    ' the user's FrmFlag rows gone) and ends the program once: the exit closes the main window one
    ' time (under Mono Application.Exit raises its FormClosing again) and the start's loop ends.
    ' The program then starts again.
    <Fact>
    Public Sub ExitBacksUpToTheSettingsFolderAndEndsOnce()
        SignedIn.Connect()
        Dim dir As String = "/tmp/fbk_" & Guid.NewGuid().ToString("N").Substring(0, 6)
        IO.Directory.CreateDirectory(dir)
        Dim company As Integer = modPublic.id_shercat
        Dim before As DataRow = SignedIn.Sql(set_data.con_Sys, "select PatchBakUp, BakupNoe from shercat where id=@p0", company).Rows(0)
        SignedIn.Sql(set_data.con_Sys, "update shercat set PatchBakUp=@p0, BakupNoe=1 where id=@p1", dir, company)
        Dim main As Frm_main = SignedIn.Main
        Dim exits As Integer = 0
        AddHandler main.FormClosing, Sub(o, e) If e.CloseReason = CloseReason.ApplicationExitCall Then exits += 1
        Dim ended As Boolean = True
        Dim hung As New Timer With {.Interval = 5000}
        AddHandler hung.Tick, Sub()
                                  ended = False
                                  hung.Stop()
                                  Application.ExitThread()
                              End Sub
        Try
            Dim shown As List(Of String) = SignedIn.Answering(DialogResult.OK, Sub() SignedIn.Press(SignedIn.Field(main, "ToolStripMenuItem16")))
            ' The loop the start runs (Application.Run) ends on the quit the exit leaves it.
            hung.Start()
            Application.Run(New ApplicationContext)
            hung.Stop()
            Assert.True(ended, "the program did not end / " & String.Join(" / ", shown))
            Dim made() As String = IO.Directory.GetFiles(dir)
            Assert.True(made.Length = 1, String.Join(" / ", shown))
            Assert.StartsWith("FullBakup_" & SignedIn.CompanyDb & "_", IO.Path.GetFileName(made(0)))
            Assert.True(CBool(JobsTests.SysValue("select Bakup from shercat where id=@p0", company)))
            Assert.Null(JobsTests.SysValue("select FrmName from FrmFlag where CodeKarbar=@p0", 1))
            Assert.Equal(1, exits)
            Assert.True(main.IsDisposed)
        Finally
            SignedIn.Sql(set_data.con_Sys, "update shercat set PatchBakUp=@p0, BakupNoe=@p1 where id=@p2", before(0), before(1), company)
            ' The program starts again, its connections closed as a new run finds them.
            set_data.con.Close()
            modPublic.conRAD.Close()
            SignedIn.Started = False
            SignedIn.Connect()
            SignedIn.Through(Of Frm_EP_Company1)(SignedIn.Field(SignedIn.Main, "ToolStripMenuItem2"), Sub(f) SignedIn.Choose(f, SignedIn.CompanyDb))
            IO.Directory.Delete(dir, True)
        End Try
    End Sub
End Class

''' <summary>The user job also stores the rights its rights forms hold.</summary>
Public Class UserRightsTests
    ' With the option of the new rights (shercat.DastrasiKarbaranJadid, which no window writes) the
    ' users window's village accounting button opens the menu rights; ticking a menu there grants its
    ' rights, which the user's save stores in VorodAll; deleting the user takes them away with it.
    <Fact>
    Public Sub SavingAUserStoresItsVillageMenuRights()
        SignedIn.Connect()
        SignedIn.Licensed(3)
        SignedIn.Sql(set_data.con_Sys, "delete from User_Sys where code=@p0", 904)
        SignedIn.Sql(set_data.con_Sys, "delete from VorodAll where IdKarbar=@p0", 904)
        SignedIn.Sql(set_data.con_Sys, "update shercat set DastrasiKarbaranJadid='1' where id=@p0", modPublic.id_shercat)
        Try
            Dim shown As List(Of String) = SignedIn.Through(Of Frm_K_User)(SignedIn.Field(SignedIn.Main, "ToolStripMenuItem7"), Sub(f)
                SignedIn.SetText(f, "TextBox1", "904")
                SignedIn.SetText(f, "TextBox2", "کاربر دهیاری")
                SignedIn.SetText(f, "TextBox3", "1")
                SignedIn.Through(Of Frm_tarif_karbarDehyari1)(SignedIn.Field(f, "ButtonX8"), Sub(r)
                                                                                                 SignedIn.PickGroup(r, "ثبت اسناد")
                                                                                                 SignedIn.Tick(SignedIn.Field(r, "CheckBox1"))
                                                                                                 SignedIn.Press(SignedIn.Field(r, "SaveToolStripButton"))
                                                                                             End Sub)
                SignedIn.Press(SignedIn.Field(f, "ToolStripButton18"))
            End Sub)
            Dim rows As DataTable = SignedIn.Sql(set_data.con_Sys, "select Sys, Menu, ZirMenu, Noe from VorodAll where IdKarbar=@p0", 904)
            Assert.True(rows.Rows.Count > 0, String.Join(" / ", shown))
            Assert.All(rows.Rows.Cast(Of DataRow), Sub(r) Assert.Equal("ثبت اسناد", r("Menu").ToString))
            Assert.Contains(rows.Rows.Cast(Of DataRow), Function(r) r("ZirMenu").ToString = "سند حسابداری" AndAlso r("Noe").ToString = "ثبت")
            shown = SignedIn.Through(Of Frm_K_User)(SignedIn.Field(SignedIn.Main, "ToolStripMenuItem7"), Sub(f)
                SignedIn.SetText(f, "TextBox1", "904")
                SignedIn.Press(SignedIn.Field(f, "ToolStripButton20"))
            End Sub)
            Assert.True(SignedIn.Sql(set_data.con_Sys, "select IdKarbar from VorodAll where IdKarbar=@p0", 904).Rows.Count = 0, String.Join(" / ", shown))
        Finally
            SignedIn.Sql(set_data.con_Sys, "update shercat set DastrasiKarbaranJadid=0 where id=@p0", modPublic.id_shercat)
            SignedIn.Sql(set_data.con_Sys, "delete from VorodAll where IdKarbar=@p0", 904)
            SignedIn.Sql(set_data.con_Sys, "delete from User_Sys where code=@p0", 904)
        End Try
    End Sub
End Class
