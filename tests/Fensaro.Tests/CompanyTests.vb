Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Windows.Forms
Imports Fensaro

Public Class CompanyTests
    Private Shared Sub SetText(f As Object, name As String, text As String)
        CType(f.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(f), Control).Text = text
    End Sub

    ' Answers the program's questions (MessageBox) with Yes, as the user saving a company does.
    Private Shared Seen As New List(Of String)
    Private Shared Sub AnswerYes(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.Modal AndAlso f.GetType().Name.Contains("MessageBox") Then
                Seen.Add(f.Text & ":" & String.Join("|", f.Controls.Cast(Of Control).Select(Function(c) c.Text)))
                f.DialogResult = DialogResult.Yes
            End If
        Next
    End Sub

    <Fact>
    Public Sub NewCompanyGetsItsOwnDatabaseFromTheTemplate()
        SignedIn.Connect()
        Dim vorod As Frm_vorod = CType(SignInTests.DefaultForm("Frm_vorod"), Frm_vorod)
        vorod.sting1 = SignedIn.Server
        vorod.buffer = IO.Path.GetFullPath(IO.Path.Combine(New Uri(GetType(Frm_vorod).Assembly.CodeBase).LocalPath, "..", "..", "..", "..", "..", "bin"))
        Dim db As String = "TestCo" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim f As New Frm_EP_Company1
        SetText(f, "t1", "شرکت آزمایشی")
        SetText(f, "t2", db)
        Dim answer As New Timer With {.Interval = 200}
        AddHandler answer.Tick, AddressOf AnswerYes
        answer.Start()
        Try
            f.GetType().GetMethod("sabt", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, Nothing)
            answer.Stop()
            Dim row As DataTable = objDbfunctions.FunQry_Sys("select name from shercat where database_name='" & db & "'")
            Assert.True(row.Rows.Count = 1, String.Join(" / ", Seen))
            Using c As New SqlConnection("server=" & SignedIn.Server & "; database=" & db & "; user id=fensaro; password=")
                c.Open()
                Assert.Equal(db, New SqlCommand("select db_name()", c).ExecuteScalar())
                Call New SqlCommand("select count(*) from sal_mali", c).ExecuteScalar()
            End Using
        Finally
            answer.Stop()
            objDbfunctions.FunQry_Sys("delete from shercat where database_name='" & db & "'")
            objDbfunctions.FunQry_Sys("DROP DATABASE [" & db & "]")
        End Try
    End Sub
End Class
