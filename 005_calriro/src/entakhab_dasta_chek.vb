Option Compare Text
''' <summary>
''' entakhab_dasta_chek: the cheque books (dasta_chek) of the bank account code_g..code_t2 that the
''' cheque-book review (Form_Morore_Daste_Chek, Form_Morore_Daste_Cheka; F1 in its TextBox3) sets;
''' the book chosen goes into that form's TextBox3 (number) and TextBox4 (name), whose cheques it
''' then lists.
''' </summary>
Public Class entakhab_dasta_chek
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents ButtonSelect As Button
    Public code_g As String = ""
    Public code_k As String = ""
    Public code_m As String = ""
    Public code_t As String = ""
    Public code_t2 As String = ""

    Public Sub New()
        Dim row As FlowLayoutPanel = FormParts.TopRow(Me)
        ButtonSelect = FormParts.Btn(row, "ButtonSelect", "انتخاب")
        DataGridView1 = FormParts.List(Me, "DataGridView1")
        Name = "entakhab_dasta_chek"
        Text = "انتخاب دسته چک"
    End Sub

    Private Sub entakhab_dasta_chek_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        FormParts.Show(DataGridView1, ParamTable("select code_dasta, name_dasta, sh_sh, sh_pa, tadad from dasta_chek where salmali=@salmali and code_g=@g and code_k=@k and code_m=@m and code_t=@t and code_t2=@t2 and " & UnitWhere & " order by code_dasta",
                                                 "@g", Val(code_g), "@k", Val(code_k), "@m", Val(code_m), "@t", Val(code_t), "@t2", Val(code_t2)),
                       "شماره دسته", "نام دسته", "از شماره", "تا شماره", "تعداد")
    End Sub

    Private Sub entakhab()
        Dim code As String = FormParts.Cell(DataGridView1, "code_dasta")
        If code = "" Then Exit Sub
        Dim name As String = FormParts.Cell(DataGridView1, "name_dasta")
        If Form_Morore_Daste_Chek.Visible Then
            Form_Morore_Daste_Chek.TextBox3.Text = code
            Form_Morore_Daste_Chek.TextBox4.Text = name
            Form_Morore_Daste_Chek.data_show()
        ElseIf Form_Morore_Daste_Cheka.Visible Then
            Form_Morore_Daste_Cheka.TextBox3.Text = code
            Form_Morore_Daste_Cheka.TextBox4.Text = name
            Form_Morore_Daste_Cheka.data_show()
        End If
        Close()
    End Sub

    Private Sub ButtonSelect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonSelect.Click
        entakhab()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        entakhab()
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then entakhab()
    End Sub
End Class
