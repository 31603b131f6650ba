Imports System.Data.SqlClient

''' <summary>
''' The bank details of the account chosen in Form_tarif_hasab (moshakhasat_bank): account t1 and its
''' name t2, branch code t3 and name t4, IBAN t5, owner t6, account number t7, account name t8,
''' account type c1, cheque print format c2, cheque book ch1; with the print positions (h_/v_) of
''' the deposit slip's fields (moshakhasat_fish). Form_tarif_hasab saves them.
''' </summary>
Public Class Form_tarif_hasab_Bank
    Inherits System.Windows.Forms.Form

    Public h_fish As Integer
    Public v_fish As Integer
    Public h_date_barge As Integer
    Public v_date_barge As Integer
    Public h_namesh As Integer
    Public v_namesh As Integer
    Public h_address As Integer
    Public v_address As Integer
    Public h_tadavagh As Integer
    Public v_tadavagh As Integer
    Public h_shomarehasab As Integer
    Public v_shomarehasab As Integer
    Public h_namesahebhesab As Integer
    Public v_namesahebhesab As Integer
    Public h_telphon As Integer
    Public v_telphon As Integer
    Public h_date1 As Integer
    Public v_date1 As Integer
    Public h_shchek1 As Integer
    Public v_shchek1 As Integer
    Public h_shhasab1 As Integer
    Public v_shhasab1 As Integer
    Public h_namebank As Integer
    Public v_namebank As Integer
    Public h_mab1 As Integer
    Public v_mab1 As Integer
    Public h_daramad As Integer
    Public v_daramad As Integer
    Public h_mabh As Integer
    Public v_mabh As Integer
    Public h_shobepayin As Integer
    Public v_shobepayin As Integer
    Public h_malek As Integer
    Public v_malek As Integer
    Public h_plak As Integer
    Public v_plak As Integer

    Friend WithEvents t1 As New TextBox
    Friend WithEvents t2 As New TextBox
    Friend WithEvents t3 As New TextBox
    Friend WithEvents t4 As New TextBox
    Friend WithEvents t5 As New TextBox
    Friend WithEvents t6 As New TextBox
    Friend WithEvents t7 As New TextBox
    Friend WithEvents t8 As New TextBox
    Friend WithEvents c1 As New ComboBox
    Friend WithEvents c2 As New ComboBox
    Friend WithEvents ch1 As New CheckBox
    Friend WithEvents OkButton As New Button

    Public Sub New()
        Text = "مشخصات حساب بانکی"
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(440, 390)
        c1.DropDownStyle = ComboBoxStyle.DropDownList
        c2.DropDownStyle = ComboBoxStyle.DropDownList
        c1.Items.AddRange(New Object() {"جاری", "پس انداز", "سپرده"})
        c2.Items.AddRange(New Object() {"فرمت 1", "فرمت 2", "فرمت 3"})
        t1.ReadOnly = True
        t2.ReadOnly = True
        ch1.Text = "دسته چک"
        OkButton.Text = "تائید"
        Dim y As Integer = 10
        For Each pair As Object() In New Object()() {New Object() {"کد حساب", t1}, New Object() {"نام حساب", t2}, New Object() {"کد شعبه", t3}, New Object() {"نام شعبه", t4}, _
                New Object() {"شماره شبا", t5}, New Object() {"صاحب حساب", t6}, New Object() {"شماره حساب", t7}, New Object() {"عنوان حساب", t8}, _
                New Object() {"نوع حساب", c1}, New Object() {"فرمت چاپ چک", c2}, New Object() {"", ch1}}
            Dim l As New Label
            l.Text = CStr(pair(0))
            l.SetBounds(320, y + 3, 110, 20)
            DirectCast(pair(1), Control).SetBounds(20, y, 290, 22)
            Controls.Add(l)
            Controls.Add(DirectCast(pair(1), Control))
            y += 30
        Next
        OkButton.SetBounds(20, y + 5, 100, 26)
        Controls.Add(OkButton)
        AcceptButton = OkButton
    End Sub

    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OkButton.Click
        Close()
    End Sub

    Private Shared Function Table(ByVal sql As String) As DataTable
        Dim f As Form_tarif_hasab = My.Forms.Form_tarif_hasab
        Dim c As New SqlCommand(sql, ClsFunction.setcon())
        c.Parameters.AddWithValue("@salmali", id_salmali)
        c.Parameters.AddWithValue("@code_g", f.code_g)
        c.Parameters.AddWithValue("@code_k", f.code_k)
        c.Parameters.AddWithValue("@code_m", f.code_m)
        c.Parameters.AddWithValue("@code_t", f.code_t)
        c.Parameters.AddWithValue("@code_t2", f.code_t2)
        c.Parameters.AddWithValue("@code_a", code_a)
        c.Parameters.AddWithValue("@code_sh", code_sh)
        c.Parameters.AddWithValue("@code_b", code_b)
        c.Parameters.AddWithValue("@code_da", code_da)
        c.Parameters.AddWithValue("@code_dy", code_dy)
        Dim dt As New DataTable
        Try
            Dim da As New SqlDataAdapter(c)
            da.Fill(dt)
        Catch ex As Exception
        End Try
        Return dt
    End Function

    Private Const Key As String = " code_g=@code_g and code_k=@code_k and code_m=@code_m and code_t=@code_t and code_t2=@code_t2 and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"

    ''' <summary>Shows the stored details of the account Form_tarif_hasab is on.</summary>
    Public Sub DbShow()
        Dim dt As DataTable = Table("select code_shobe, shomare_hesab, name_hesab, noe_hasab, format_chap_chek, chek, ShSheba from moshakhasat_bank where salmali=@salmali and" & Key)
        If dt.Rows.Count > 0 Then
            Dim r As DataRow = dt.Rows(0)
            t3.Text = Trim(r("code_shobe").ToString)
            t5.Text = Trim(r("ShSheba").ToString)
            t7.Text = Trim(r("shomare_hesab").ToString)
            t8.Text = Trim(r("name_hesab").ToString)
            If Val(r("noe_hasab").ToString) < c1.Items.Count Then c1.SelectedIndex = CInt(Val(r("noe_hasab").ToString))
            If Val(r("format_chap_chek").ToString) >= 0 And Val(r("format_chap_chek").ToString) < c2.Items.Count Then c2.SelectedIndex = CInt(Val(r("format_chap_chek").ToString))
            ch1.Checked = (r("chek").ToString = "True")
        End If
        Dim fish As DataTable = Table("select * from moshakhasat_fish where" & Key)
        If fish.Rows.Count > 0 Then
            Dim f As DataRow = fish.Rows(0)
            h_fish = CInt(Val(f("h_fish").ToString))
            v_fish = CInt(Val(f("v_fish").ToString))
            h_date_barge = CInt(Val(f("h_date_barge").ToString))
            v_date_barge = CInt(Val(f("v_date_barge").ToString))
            h_namesh = CInt(Val(f("h_namesh").ToString))
            v_namesh = CInt(Val(f("v_namesh").ToString))
            h_address = CInt(Val(f("h_address").ToString))
            v_address = CInt(Val(f("v_address").ToString))
            h_tadavagh = CInt(Val(f("h_tadavagh").ToString))
            v_tadavagh = CInt(Val(f("v_tadavagh").ToString))
            h_shomarehasab = CInt(Val(f("h_shomarehasab").ToString))
            v_shomarehasab = CInt(Val(f("v_shomarehasab").ToString))
            h_namesahebhesab = CInt(Val(f("h_namesahebhesab").ToString))
            v_namesahebhesab = CInt(Val(f("v_namesahebhesab").ToString))
            h_telphon = CInt(Val(f("h_telphon").ToString))
            v_telphon = CInt(Val(f("v_telphon").ToString))
            h_date1 = CInt(Val(f("h_date1").ToString))
            v_date1 = CInt(Val(f("v_date1").ToString))
            h_shchek1 = CInt(Val(f("h_shchek1").ToString))
            v_shchek1 = CInt(Val(f("v_shchek1").ToString))
            h_shhasab1 = CInt(Val(f("h_shhasab1").ToString))
            v_shhasab1 = CInt(Val(f("v_shhasab1").ToString))
            h_namebank = CInt(Val(f("h_namebank").ToString))
            v_namebank = CInt(Val(f("v_namebank").ToString))
            h_mab1 = CInt(Val(f("h_mab1").ToString))
            v_mab1 = CInt(Val(f("v_mab1").ToString))
            h_daramad = CInt(Val(f("h_daramad").ToString))
            v_daramad = CInt(Val(f("v_daramad").ToString))
            h_mabh = CInt(Val(f("h_mabh").ToString))
            v_mabh = CInt(Val(f("v_mabh").ToString))
            h_shobepayin = CInt(Val(f("h_shobepayin").ToString))
            v_shobepayin = CInt(Val(f("v_shobepayin").ToString))
            h_malek = CInt(Val(f("h_malek").ToString))
            v_malek = CInt(Val(f("v_malek").ToString))
            h_plak = CInt(Val(f("h_plak").ToString))
            v_plak = CInt(Val(f("v_plak").ToString))
        End If
    End Sub
End Class
