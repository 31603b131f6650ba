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

    Private Shared Function Member(f As Object, name As String) As Object
        Return f.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(f)
    End Function

    ' My.Forms names the main window Fensaro_Frm_main: fensaro_secretariat holds a Frm_main too.
    <Fact>
    Public Sub SeededUserSignsInAndTheMainWindowOpens()
        SignedIn.Connect()
        Dim vorod As Form = DefaultForm("Frm_vorod")
        CType(Member(vorod, "t1"), Control).Text = "1"
        CType(Member(vorod, "t3"), Control).Text = "1"
        vorod.GetType().GetMethod("ButtonX3_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(vorod, {Nothing, EventArgs.Empty})
        Dim main As Form = DefaultForm("Fensaro_Frm_main")
        Try
            Assert.True(main.Visible)
            Assert.Equal("1", modPublic.user_name)
            Assert.Equal("مدیر سیستم", modPublic.user_name_sys)
            Assert.Equal(1, set_data.code_karbar)
        Finally
            main.Hide()
        End Try
    End Sub
End Class
