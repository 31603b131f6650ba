Imports System.Reflection
Imports System.Windows.Forms
Imports Fensaro

Public Class SignInTests
    ' The program's default form instances (My.Forms), as its own code reaches them.
    Friend Shared Function DefaultForm(name As String) As Form
        Dim asm As Assembly = GetType(Frm_vorod).Assembly
        Dim forms As Object = asm.GetType("Fensaro.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(Nothing)
        Return CType(forms.GetType().GetProperty(name).GetValue(forms), Form)
    End Function

    ' My.Forms names the main window Fensaro_Frm_main: fensaro_secretariat holds a Frm_main too.
    <Fact>
    Public Sub SeededUserSignsInAndTheMainWindowOpens()
        SignedIn.Connect()
        modPublic.user_name = ""
        SignedIn.SignIn("1", "1")
        Assert.True(SignedIn.Main.Visible)
        Assert.Equal("1", modPublic.user_name)
        Assert.Equal("مدیر سیستم", modPublic.user_name_sys)
        Assert.Equal(1, set_data.code_karbar)
        Assert.Equal(modPublic.FlagKarbar, CInt(JobsTests.SysValue("select Flag from User_Sys where code=@p0", 1)))
    End Sub
End Class
