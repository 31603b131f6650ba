Option Compare Text

Partial Public Class Form_Tarif_Deh
    Inherits System.Windows.Forms.Form

    ''' <summary>"انتخاب": loads the village emblem that sabt stores (arm, ShowArm).</summary>
    Private Sub ButtonX6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX6.Click
        With OpenFileDialog1
            .FileName = ""
            .Filter = "jpegs|*.jpg|bitmaps|*.bmp|gifs|*.gif|png|*.png"
            .FilterIndex = 1
            .Title = "مسیر و فایل مورد نظر را انتخاب نمائید"
        End With
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PictureBox1.Image = Image.FromFile(OpenFileDialog1.FileName)
        End If
    End Sub

    ''' <summary>"حذف": drops the emblem.</summary>
    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        PictureBox1.Image = Nothing
    End Sub

    ''' <summary>
    ''' F1 in the province, county, district or rural-district code opens that level's list
    ''' (Form_Tarif_Deh_Os, noe 1 to 4, under the codes typed above it), where its codes are defined:
    ''' the village list (show_dehyari) shows a village only under defined areas.
    ''' </summary>
    Private Sub Area_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp, TextBox3.KeyUp, TextBox5.KeyUp, TextBox7.KeyUp
        If e.KeyCode <> Keys.F1 Then Exit Sub
        Form_Tarif_Deh_Os.noe = Array.IndexOf(New Control() {TextBox1, TextBox3, TextBox5, TextBox7}, sender) + 1
        Form_Tarif_Deh_Os.ShowDialog()
    End Sub

    ''' <summary>Code boxes take digits and backspace only.</summary>
    Private Sub TextBox9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox9.KeyPress, TextBox15.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = vbBack Then e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Enter/Down moves to the next field and Up to the previous one, in the order of the form:
    ''' the four area codes, the village code and name, post code, phone, fax, address, Latin name,
    ''' private key and tax id; Enter on the last field goes to the save button.
    ''' </summary>
    Private Sub Field_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown, TextBox3.KeyDown, TextBox5.KeyDown, TextBox7.KeyDown, TextBox9.KeyDown, TextBox10.KeyDown, TextBox11.KeyDown, TextBox12.KeyDown, TextBox13.KeyDown, TextBox14.KeyDown, NameLatin.KeyDown, KilidKhososi.KeyDown, ShenaseMaliyati.KeyDown
        Dim order() As Control = {TextBox1, TextBox3, TextBox5, TextBox7, TextBox9, TextBox10, TextBox11, TextBox12, TextBox13, TextBox14, NameLatin, KilidKhososi, ShenaseMaliyati}
        Dim i As Integer = Array.IndexOf(order, sender)
        If i < 0 Then Exit Sub
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If i < order.Length - 1 Then
                order(i + 1).Focus()
            Else
                Me.ActiveControl = BindingNavigator2
                ToolStripButton5.Select()
            End If
        End If
        If e.KeyCode = Keys.Up And i > 0 Then order(i - 1).Focus()
    End Sub

End Class
