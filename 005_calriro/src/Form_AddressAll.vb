Option Compare Text
''' <summary>
''' Form_AddressAll: the address book (دفتر تلفن, table AddressAll). Opened from an account of the
''' chart (its "آدرس": g, k, m, t1, t2 and the related group v1/v2 set by the caller) it shows and
''' keeps that account's holder, national number, postal code, economic number, address and city
''' (te3/te4, picked with F1 in Form_entakhab_shahr1, which leaves the city and province codes in
''' set_data, kept as IdSh/IdOs); opened from the main window (no account) it lists the year's addresses.
''' </summary>
Public Class Form_AddressAll
    Inherits System.Windows.Forms.Form

    Friend WithEvents te1 As TextBox
    Friend WithEvents te2 As TextBox
    Friend WithEvents te3 As TextBox
    Friend WithEvents te4 As TextBox
    Friend WithEvents te5 As TextBox
    Friend WithEvents te6 As TextBox
    Friend WithEvents te7 As TextBox
    Friend WithEvents te8 As TextBox
    Friend WithEvents ButtonSabt As Button
    Friend WithEvents DataGridView1 As DataGridView
    Public g As String = ""
    Public k As String = ""
    Public m As String = ""
    Public t1 As String = ""
    Public t2 As Integer
    Public v1 As Integer
    Public v2 As Integer

    Private Const Key As String = " g=@g and k=@k and m=@m and t1=@t1 and t2=@t2 and isnull(v1,0)=@v1 and isnull(v2,'0')=@v2 and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "

    Public Sub New()
        Dim row As FlowLayoutPanel = FormParts.TopRow(Me)
        te1 = FormParts.Field(row, "te1", "نام خانوادگی / نام شرکت", New TextBox, 160)
        te2 = FormParts.Field(row, "te2", "نام", New TextBox, 110)
        te5 = FormParts.Field(row, "te5", "شماره ملی", New TextBox, 100)
        te6 = FormParts.Field(row, "te6", "کد پستی", New TextBox, 100)
        te8 = FormParts.Field(row, "te8", "شماره اقتصادی", New TextBox, 100)
        te3 = FormParts.Field(row, "te3", "شهر (F1)", New TextBox, 100)
        te4 = FormParts.Field(row, "te4", "استان", New TextBox With {.ReadOnly = True}, 100)
        te7 = FormParts.Field(row, "te7", "آدرس", New TextBox, 360)
        ButtonSabt = FormParts.Btn(row, "ButtonSabt", "ثبت")
        DataGridView1 = FormParts.List(Me, "DataGridView1")
        Name = "Form_AddressAll"
        Text = "آدرس"
    End Sub

    Private ReadOnly Property Account As Boolean
        Get
            Return Val(g) > 0 Or v1 > 0
        End Get
    End Property

    Private Function Values() As Object()
        Return {"@g", CInt(Val(g)), "@k", CInt(Val(k)), "@m", CInt(Val(m)), "@t1", CDec(Val(t1)), "@t2", t2, "@v1", v1, "@v2", v2.ToString}
    End Function

    Private Sub Form_AddressAll_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        For Each t As TextBox In {te1, te2, te3, te4, te5, te6, te7, te8}
            t.Clear()
        Next
        ButtonSabt.Enabled = Account
        If Account Then
            Dim dt As DataTable = ParamTable("select * from AddressAll where" & Key, Values())
            If dt.Rows.Count > 0 Then
                Dim r As DataRow = dt.Rows(0)
                te1.Text = r("name").ToString.Trim : te2.Text = r("nam").ToString.Trim : te5.Text = r("ShMeli").ToString.Trim
                te6.Text = r("CodePosti").ToString.Trim : te8.Text = r("ShEgtesadi").ToString.Trim : te7.Text = r("Address").ToString.Trim
            End If
        End If
        FormParts.Show(DataGridView1, ParamTable("select name, nam, ShMeli, CodePosti, Address from AddressAll where salmali=@salmali and " & UnitWhere & If(Account, " and" & Key, "") & " order by name", Values()),
                       "نام خانوادگی / نام شرکت", "نام", "شماره ملی", "کد پستی", "آدرس")
    End Sub

    Private Sub te3_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles te3.KeyDown
        If e.KeyCode = Keys.F1 Then Form_entakhab_shahr1.ShowDialog()
    End Sub

    Private Sub ButtonSabt_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonSabt.Click
        If Not Account Then Exit Sub
        Dim v As New List(Of Object)(Values())
        v.AddRange({"@name", Trim(te1.Text), "@nam", Trim(te2.Text), "@ShMeli", Trim(te5.Text), "@CodePosti", Trim(te6.Text), "@ShEgtesadi", Trim(te8.Text), "@Address", Trim(te7.Text),
                    "@IdOs", CInt(Val(set_data.code_ostan)), "@IdSh", CInt(Val(set_data.code_shahr))})
        ParamExec("delete from AddressAll where" & Key & ";" &
                  " insert into AddressAll(name,nam,ShMeli,CodePosti,ShEgtesadi,Address,IdOs,IdSh,g,k,m,t1,t2,v1,v2,salmali,code_a,code_sh,code_b,code_da,code_dy)" &
                  " values(@name,@nam,@ShMeli,@CodePosti,@ShEgtesadi,@Address,@IdOs,@IdSh,@g,@k,@m,@t1,@t2,@v1,@v2,@salmali,@code_a,@code_sh,@code_b,@code_da,@code_dy)", v.ToArray())
        Pmsgbox.ShowMessage(1, "اطلاعات با موفقیت ثبت شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Form_AddressAll_Shown(Me, EventArgs.Empty)
    End Sub
End Class
