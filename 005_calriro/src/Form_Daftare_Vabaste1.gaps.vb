Option Compare Text
' nomayash, whose body was missing, after nomayash on Form_Daftare_Tafsili: Form_Show_Dafater reads
' this form's codes (g, z, cm1..cm3) and names itself while it is visible.
Partial Public Class Form_Daftare_Vabaste1
    Inherits System.Windows.Forms.Form

    Private Sub nomayash()
        If Trim(TextBox6.Text) <> "" Then
            Form_Show_Dafater.Text = "                                                                                                                      دفتر  "
            Form_Show_Dafater.Text = Form_Show_Dafater.Text & "وابسته -" & Trim(TextBox5.Text) & " - " & Trim(TextBox6.Text)
            Form_Show_Dafater.ShowDialog()
        Else
            Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub
End Class
