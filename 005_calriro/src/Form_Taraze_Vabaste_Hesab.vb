Option Compare Text
''' <summary>
''' Form_Taraze_Vabaste_Hesab: the trial balance of one level (ComboBox1: general, ledger, detail,
''' detail 2) by the related groups of its voucher lines (تراز حساب وابسته), or of the cost centres
''' (Tag "1"), under the conditions of Form_Taraze_Sharayet (amount range TextBox9/TextBox10); the
''' account TextBox5 (its name TextBox6) narrows it to that account.
''' </summary>
Public Class Form_Taraze_Vabaste_Hesab
    Inherits Form_Taraze_Sharayet

    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents TextBox10 As TextBox

    Public Sub New()
        MyBase.New("TextBox9", "TextBox10")
        TextBox9 = CType(Row.Controls("TextBox9"), TextBox)
        TextBox10 = CType(Row.Controls("TextBox10"), TextBox)
        ComboBox1 = FormParts.Field(Row, "ComboBox1", "سطح", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}, 90)
        ComboBox1.Items.AddRange({"کل", "معین", "تفصیلی", "تفصیلی 2"})
        TextBox5 = FormParts.Field(Row, "TextBox5", "حساب", New TextBox, 90)
        TextBox6 = FormParts.Field(Row, "TextBox6", "", New TextBox With {.ReadOnly = True}, 150)
        Name = "Form_Taraze_Vabaste_Hesab"
        Text = "تراز حساب وابسته"
    End Sub

    Public Overrides Sub reset()
        MyBase.reset()
        ComboBox1.SelectedIndex = 0
        TextBox5.Clear()
        TextBox6.Clear()
    End Sub

    Private Sub TextBox5_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox5.Leave
        TextBox6.Text = If(ParamValue("select top(1) name_m from code_hasab where code_h=@h and salmali=@salmali and " & UnitWhere, "@h", Trim(TextBox5.Text)), "").ToString.Trim
    End Sub
End Class
