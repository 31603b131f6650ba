''' <summary>
''' Form_entakhab_goroh_kala_a: the goods picker by group that the document forms open with F1 on a
''' line's item code (when goods are not listed flat, ClsFunction.test_NomayeshKala). It is the goods
''' picker Form_entakhab_kala1 opened on its group list: the group is chosen first, then the item.
''' </summary>
Public Class Form_entakhab_goroh_kala_a
    Inherits Form_entakhab_kala1

    Public Sub New()
        MyBase.New()
        Name = "Form_entakhab_goroh_kala_a"
        Text = "انتخاب گروه و کالا"
    End Sub

    Private Sub Form_entakhab_goroh_kala_a_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ActiveControl = ComboBox1
    End Sub
End Class
