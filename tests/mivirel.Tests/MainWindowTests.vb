Imports mivirel

' The main window's own jobs and the gates its menus rest on.
Public Class MainWindowTests
    Shared Sub New()
        Bin.Hook()
    End Sub


    <Fact>
    Public Sub ResettingTheNetworkReleasesTheUsersLocksAndOpenDocuments()
        Connect()
        SetText(Voroda, "TextBox3", "901")
        Sql("delete from FrmFlag where CodeKarbar=901")
        Sql("insert into FrmFlag (CodeKarbar, FrmName, code, salmali) values (901, 'Form_Gabz_Anbar_riyali1', '1', @p0)", CInt(Year))
        Sql("delete from entegal_anbar where salmali=@p0", CInt(Year))
        Sql("insert into entegal_anbar (salmali, code, r, falag) values (@p0, 1, 1, '1')", CInt(Year))
        Dim t = Answer()
        Try
            Run(Main, "ریستشبکهToolStripMenuItem_Click", Nothing, EventArgs.Empty)
            Assert.Equal(0, CInt(Sql("select count(*) from FrmFlag where CodeKarbar=901")))
            Assert.Equal("0", Sql("select falag from entegal_anbar where salmali=@p0", CInt(Year)).ToString().Trim())
        Finally
            t.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub DocumentMenusRefuseToOpenWhileNoFiscalYearIsShown()
        Connect()
        SetText(Main, "ToolStripTextBox5", "")
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Try
            Run(Main, "حوالهانبارمقداریToolStripMenuItem1_Click", Nothing, EventArgs.Empty)
            Assert.Contains(seen, Function(s) s.Contains("لطفا سال مالی را انتخاب نمایید"))
        Finally
            t.Stop()
            Connect()
        End Try
    End Sub

    <Fact>
    Public Sub PasswordChangeStoresTheNewPasswordTheWarehouseSignsInWith()
        Connect()
        Dim sys = Fensaro.set_data.con_Sys
        If sys.State <> ConnectionState.Open Then
            sys.ConnectionString = "server=" & If(Environment.GetEnvironmentVariable("MIVIREL_TEST_SERVER"), "127.0.0.1") & "; database=Fensaro_Sys ;user id = fensaro ; password= "
            sys.Open()
        End If
        For Each q In {"delete from User_Sys where code=901", "insert into User_Sys (code, name, ramze) values (901, N'کاربر انبار', @ramze)"}
            Dim cmd As New System.Data.SqlClient.SqlCommand(q, sys)
            cmd.Parameters.AddWithValue("@ramze", Fensaro.Encrypt.EncryptText("kohne", "alid"))
            cmd.ExecuteNonQuery()
        Next
        Sql("delete from vorod where code=901")
        Sql("insert into vorod (name, ramze, code) values (N'کاربر انبار', @p0, 901)", Fensaro.Form_tarif_karbar_a.Translate("kohne"))
        ' The password window opens modal; the user types code, old and new password and saves (F4).
        Dim seen As Boolean
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.OfType(Of Fensaro.Frm_takheir_ramze_karbar)().FirstOrDefault(Function(x) x.Modal AndAlso x.Visible)
                               If f Is Nothing Then Return
                               If Not seen Then seen = True : Return
                               t.Stop()
                               SetText(f, "TextBox1", "901")
                               SetText(f, "TextBox3", "kohne")
                               SetText(f, "TextBox4", "jadid")
                               Dim a = Answer()
                               Try
                                   Run(f, "sabt_a")
                               Finally
                                   a.Stop()
                               End Try
                               f.Close()
                           End Sub
        t.Start()
        Run(Main, "tagiir_ramze_karbar_Click", Nothing, EventArgs.Empty)
        Assert.Equal(Fensaro.Form_tarif_karbar_a.Translate("jadid"), Sql("select ramze from vorod where code=901").ToString().Trim())
    End Sub
End Class
