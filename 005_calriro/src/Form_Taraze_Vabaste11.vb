Option Compare Text
''' <summary>
''' Form_Taraze_Vabaste11: the trial balance of the related accounts (تراز حسابهای وابسته, Tag "0":
''' the groups and sub-groups of zirgroh_vabaste on the voucher lines) or of the cost centres (Tag
''' "1"), under the conditions of Form_Taraze_Sharayet, the amount range in TextBox19/TextBox13.
''' The account pickers (Form_Entekhabe_Hesab, _koli) fill the printed range: from TextBox9/10
''' (TextBoxX3, t1-t3), to TextBox11/12 (TextBoxX4, t4-t6), noe being the box that asked (a number, as they compare it) and m1/m2
''' the chosen codes.
''' </summary>
Public Class Form_Taraze_Vabaste11
    Inherits Form_Taraze_Sharayet

    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents TextBox19 As TextBox
    Friend WithEvents TextBox13 As TextBox
    Friend TextBoxX3 As New TextBox With {.Name = "TextBoxX3"}
    Friend TextBoxX4 As New TextBox With {.Name = "TextBoxX4"}
    Friend t1 As New TextBox With {.Name = "t1"}
    Friend t2 As New TextBox With {.Name = "t2"}
    Friend t3 As New TextBox With {.Name = "t3"}
    Friend t4 As New TextBox With {.Name = "t4"}
    Friend t5 As New TextBox With {.Name = "t5"}
    Friend t6 As New TextBox With {.Name = "t6"}
    Public noe As Integer
    Public m1 As String = ""
    Public m2 As String = ""

    Public Sub New()
        MyBase.New("TextBox19", "TextBox13")
        TextBox19 = CType(Row.Controls("TextBox19"), TextBox)
        TextBox13 = CType(Row.Controls("TextBox13"), TextBox)
        TextBox9 = FormParts.Field(Row, "TextBox9", "از حساب", New TextBox, 70)
        TextBox10 = FormParts.Field(Row, "TextBox10", "", New TextBox With {.ReadOnly = True}, 150)
        TextBox11 = FormParts.Field(Row, "TextBox11", "تا حساب", New TextBox, 70)
        TextBox12 = FormParts.Field(Row, "TextBox12", "", New TextBox With {.ReadOnly = True}, 150)
        Name = "Form_Taraze_Vabaste11"
        Text = "تراز حسابهای وابسته"
    End Sub

    Public Overrides Sub reset()
        MyBase.reset()
        For Each t As TextBox In {TextBox9, TextBox10, TextBox11, TextBox12, TextBoxX3, TextBoxX4, t1, t2, t3, t4, t5, t6}
            t.Clear()
        Next
        Text = If(Tag IsNot Nothing AndAlso Tag.ToString = "1", "تراز حسابهای مراکز هزینه", "تراز حسابهای وابسته")
    End Sub

    Private Sub TextBox9_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox9.KeyDown, TextBox11.KeyDown
        If e.KeyCode <> Keys.F1 Then Exit Sub
        noe = If(sender Is TextBox9, 1, 2)
        Form_Entekhabe_Hesab_koli.ShowDialog()
        noe = 0
    End Sub
End Class
