' Builds the window caption from whichever ledger form is visible, then calls reset once the form
' is first shown; the caption joins the ledger kind, the number in TextBox5, the trimmed TextBox6
' text, an extra name_dy segment when NoeMali is 3, and salmali.
Partial Public Class Form_Show_Dafater
    Inherits System.Windows.Forms.Form

    Private Sub Form_Show_Dafater_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Form_Daftare_Kol11.Visible = True Then
            If NoeMali = 3 Then
                ' Val turns TextBox5's text into a number, so "0012" appears as 12 and non-numeric
                ' text appears as 0.
                Me.Text = "دفتر کل_" & Val(Form_Daftare_Kol11.TextBox5.Text) & "_" & Trim(Form_Daftare_Kol11.TextBox6.Text) & "_دهیاری " & name_dy & "_سال" & salmali
            Else
                Me.Text = "دفتر کل_" & Val(Form_Daftare_Kol11.TextBox5.Text) & "_" & Trim(Form_Daftare_Kol11.TextBox6.Text) & "_سال" & salmali
            End If
        End If
        ' This check runs after the first, so if both ledger forms are visible this caption
        ' replaces the earlier one.
        If Form_Daftare_Moen.Visible = True Then
            If NoeMali = 3 Then
                Me.Text = "دفتر معین_" & Val(Form_Daftare_Moen.TextBox5.Text) & "_" & Trim(Form_Daftare_Moen.TextBox6.Text) & "_دهیاری " & name_dy & "_سال" & salmali
            Else
                Me.Text = "دفتر معین_" & Val(Form_Daftare_Moen.TextBox5.Text) & "_" & Trim(Form_Daftare_Moen.TextBox6.Text) & "_سال" & salmali
            End If
        End If
    End Sub


    Private Sub Form_Show_Dafater_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Shown fires after Load, so reset runs with the caption already set.
        reset()
        If Form_Show_Taraz2.Visible = True Or Form_Show_Taraz4.Visible = True Or Form_Show_Taraz6.Visible = True Or Form_Show_Taraz8.Visible = True Then
        End If
    End Sub

End Class
