Imports mivirel

' The sign-in (Form_voroda, behind its licence check) and the main window it opens.
Public Class SignInTests
    Shared Sub New()
        Bin.Hook()
    End Sub


    Private Shared Sub SeedUser(code As Integer, password As String, Optional gabzRiali As String = "True")
        Sql("delete from vorod where code=@p0", code)
        Sql("insert into vorod (name, ramze, code, shercat, sal_mali, anbar, vahed, kala, hasab, tarif_karbar, takhir_ramz, tahia_poshtiban, bazyabi_poshtiban, bazkardan_gofl, gabz_riali, havale_riali, entagal_anbar, gabz_amval, havale_amval, forosh_amval, mojode_aval, kardaks, gozaresh_anbardari, daftar_anbar, daftar_amval, mojode_a_d_a, mojode_a_d_a_v, entagalamval, DarkhastKar, DarKastKharid, DarkhastKala, Flag) " &
            "values (@p0, @p1, @p2, 'True','True','True','True',1,'True','True','True','True','True','True', @p3, 'True','True','True','True','True','True','True','True','True','True','True','True','True','True','True','True', 4)",
            "انباردار آزمایشی", Fensaro.Form_tarif_karbar_a.Translate(password), code, gabzRiali)
        ' Fensaro, which starts mivirel, holds the same user.
        Fensaro.set_data.IdKarbar = CStr(code)
    End Sub

    <Fact>
    Public Sub UserWithRightPasswordSignsInAndTheMainWindowOpensOnTheLatestYear()
        Connect()
        SeedUser(901, "pw901")
        Sql("delete from sal_mali where code=@p0", 9901)
        Sql("insert into sal_mali (code, name, shoro, payan, code_dy) values (@p0, @p1, @p2, @p3, '')", 9901, "1499", "1499/01/01", "1499/12/29")
        Dim v = Voroda
        ' Typing the code looks the name up (TextChanged): start from an empty box, as another test may have left 901 in it.
        SetText(v, "TextBox3", "")
        SetText(v, "TextBox3", "901")
        SetText(v, "TextBox2", "pw901")
        Dim t = Answer()
        Try
            Run(v, "ButtonX1_Click", Nothing, EventArgs.Empty)
            Application.DoEvents()
            Assert.True(Main.Visible)
            Assert.Equal("9901", Txt(Main, "TextBox5"))
            Assert.Equal("کاربر :انباردار آزمایشی", Txt(Main, "ToolStripTextBox3"))
            Assert.Equal(5, CInt(Sql("select Flag from vorod where code=@p0", 901)))
        Finally
            t.Stop()
            Main.Hide()
            Sql("delete from sal_mali where code=@p0", 9901)
            Connect()
        End Try
    End Sub

    <Fact>
    Public Sub WrongPasswordKeepsTheMainWindowClosed()
        Connect()
        ' A user without a right: a wrong password takes none of the menu's items away.
        SeedUser(902, "right", "False")
        Main.Hide()
        Item(Main, "حوالهانبارمقداریToolStripMenuItem1").Enabled = True
        Dim v = Voroda
        SetText(v, "TextBox3", "902")
        SetText(v, "TextBox2", "wrong")
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Try
            Run(v, "ButtonX1_Click", Nothing, EventArgs.Empty)
            Assert.False(Main.Visible)
            Assert.Contains(seen, Function(s) s.Contains("لطفا اطلاعات را صحیح وارد کنید"))
            Assert.Equal(4, CInt(Sql("select Flag from vorod where code=@p0", 902)))
            Assert.True(Item(Main, "حوالهانبارمقداریToolStripMenuItem1").Enabled)
        Finally
            t.Stop()
            Item(Main, "حوالهانبارمقداریToolStripMenuItem1").Enabled = True
        End Try
    End Sub

    <Fact>
    Public Sub ARightTheUserLacksDisablesItsMenuItem()
        Connect()
        SeedUser(903, "pw", "False")
        Dim v = Voroda
        SetText(v, "TextBox3", "903")
        SetText(v, "TextBox2", "pw")
        Item(Main, "حوالهانبارمقداریToolStripMenuItem1").Enabled = True
        Dim t = Answer()
        Try
            Run(v, "ButtonX1_Click", Nothing, EventArgs.Empty)
            Assert.False(Item(Main, "حوالهانبارمقداریToolStripMenuItem1").Enabled)
            Assert.True(Item(Main, "حوالهانبارریالیToolStripMenuItem").Enabled)
        Finally
            t.Stop()
            Main.Hide()
            Item(Main, "حوالهانبارمقداریToolStripMenuItem1").Enabled = True
            Connect()
        End Try
    End Sub

    <Fact>
    Public Sub NewUserOfTheUserScreenSignsInWithTheRightsANewUserGets()
        Connect()
        Sql("delete from vorod where code=905")
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Try
            Within(Of mivirel.Form_tarif_karbar_a)(Sub() Run(Main, "tarif_karbar_Click", Nothing, EventArgs.Empty),
                Sub(f)
                    SetText(f, "TextBox1", "905")
                    SetText(f, "TextBox2", "کاربر جدید")
                    SetText(f, "TextBox3", "pw905")
                    Click(f, "ButtonSave")
                End Sub)
            Main.Hide()
            Item(Main, "حوالهانبارمقداریToolStripMenuItem1").Enabled = True
            Dim v = Voroda
            SetText(v, "TextBox3", "905")
            SetText(v, "TextBox2", "wrong")
            Run(v, "ButtonX1_Click", Nothing, EventArgs.Empty)
            Assert.False(Main.Visible)
            SetText(v, "TextBox2", "pw905")
            Run(v, "ButtonX1_Click", Nothing, EventArgs.Empty)
            Application.DoEvents()
            Assert.True(Main.Visible, String.Join(" / ", seen))
            Assert.Contains(seen, Function(s) s.Contains("لطفا اطلاعات را صحیح وارد کنید"))
            Assert.True(Item(Main, "حوالهانبارمقداریToolStripMenuItem1").Enabled)
        Finally
            t.Stop()
            Main.Hide()
            Connect()
        End Try
    End Sub
End Class
