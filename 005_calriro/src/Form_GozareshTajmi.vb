' Lets the user pick one of six report views from ComboBox8, keeping exactly one of the six tab
' items visible at a time. The selection handler maps each combo index to a single tab and hides
' the rest. The load handler selects index 0 and then forces TabItem1 visible directly. Both
' handlers write all six Visible flags on each run, so no earlier choice leaves a second tab
' showing.
Partial Public Class Form_GozareshTajmi
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextboxX_chekad4 As Global.calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents TextboxX_chekad5 As Global.calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents TextboxX_chekad6 As Global.calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents TextboxX_chekad7 As Global.calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents TextboxX_chekad8 As Global.calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents TextboxX_chekad9 As Global.calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents TextboxX_chekad1 As Global.calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents TextboxX_chekad2 As Global.calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents TextboxX_chekad3 As Global.calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents TextboxX_chekad10 As Global.calriro.chekadTexbox.TextboxX_chekad

    ''' <summary>
    ''' Index order does not follow tab numbering: 0 shows TabItem1, 1 TabItem3, 2 TabItem4, 3
    ''' TabItem2, 4 TabItem5 and 5 TabItem6. Any other index, such as -1 after the selection is
    ''' cleared, matches no branch and leaves the tabs as they were.
    ''' </summary>
    Private Sub ComboBoxEx1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox8.SelectedIndexChanged
        If ComboBox8.SelectedIndex = 0 Then
            TabItem1.Visible = True
            TabItem3.Visible = False
            TabItem4.Visible = False
            TabItem2.Visible = False
            TabItem5.Visible = False
            TabItem6.Visible = False


        End If
        If ComboBox8.SelectedIndex = 1 Then
            TabItem1.Visible = False
            TabItem3.Visible = True
            TabItem4.Visible = False
            TabItem2.Visible = False
            TabItem5.Visible = False
            TabItem6.Visible = False

        End If
        If ComboBox8.SelectedIndex = 2 Then
            TabItem1.Visible = False
            TabItem3.Visible = False
            TabItem4.Visible = True
            TabItem2.Visible = False
            TabItem5.Visible = False
            TabItem6.Visible = False


        End If
        If ComboBox8.SelectedIndex = 3 Then
            TabItem1.Visible = False
            TabItem3.Visible = False
            TabItem4.Visible = False
            TabItem2.Visible = True
            TabItem5.Visible = False
            TabItem6.Visible = False

        End If
        If ComboBox8.SelectedIndex = 4 Then
            TabItem1.Visible = False
            TabItem3.Visible = False
            TabItem4.Visible = False
            TabItem2.Visible = False
            TabItem5.Visible = True
            TabItem6.Visible = False

        End If
        If ComboBox8.SelectedIndex = 5 Then
            TabItem1.Visible = False
            TabItem3.Visible = False
            TabItem4.Visible = False
            TabItem2.Visible = False
            TabItem5.Visible = False
            TabItem6.Visible = True

        End If
    End Sub

    Private Sub Form_GozareshTajmi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' Setting index 0 raises SelectedIndexChanged when the selection actually changes; if
            ' the combo has no items the assignment throws, and the empty Catch lets loading
            ' continue.
            ComboBox8.SelectedIndex = 0
        Catch ex As Exception

        End Try


        ' Repeats the index-0 layout so TabItem1 is shown even when the assignment above failed,
        ' or raised no change event because 0 was already selected.
        TabItem1.Visible = True
        TabItem3.Visible = False
        TabItem4.Visible = False
        TabItem2.Visible = False
        TabItem5.Visible = False
        TabItem6.Visible = False
    End Sub

End Class
