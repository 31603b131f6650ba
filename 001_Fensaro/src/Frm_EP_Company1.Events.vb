' The company form's events that its designer names and no file handled: opening shows the
' companies and a blank entry, the toolbar's new/close, the address and picture buttons, and Enter
' moving on from one box to the next as in the suite's other entry forms.
Partial Public Class Frm_EP_Company1
    Private Sub Frm_EP_Company1_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        db_show()
        reset()
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NewToolStripButton.Click
        reset()
    End Sub

    Private Sub CloseToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CloseToolStripButton.Click
        Close()
    End Sub

    Private Sub Address_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Address.Click
        Frm_EP_Address.ShowDialog()
    End Sub

    Private Sub Select_picture_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Select_picture.Click
        Using d As New OpenFileDialog With {.Filter = "Images|*.jpg;*.jpeg;*.png;*.bmp;*.gif"}
            If d.ShowDialog() = DialogResult.OK Then PictureBox1.Image = Image.FromFile(d.FileName)
        End Using
    End Sub

    Private Sub Remove_picture_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Remove_picture.Click
        PictureBox1.Image = Nothing
    End Sub

    Private Sub Entry_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles t1.KeyDown, t2.KeyDown, t3.KeyDown, t4.KeyDown, t5.KeyDown, t6.KeyDown, t7.KeyDown, t8.KeyDown, c1.KeyDown, c2.KeyDown
        If e.KeyCode = Keys.Enter Then SelectNextControl(CType(sender, Control), True, True, True, True)
    End Sub
    ''' <summary>
    ''' Picking a company (its id in t0, from the grid) shows it: its row of shercat in the boxes
    ''' sabt saves from, its address in Frm_EP_Address, and the toolbar state set_sabt gives it.
    ''' </summary>
    Private Sub t0_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles t0.TextChanged
        If edit_mode OrElse Val(t0.Text) = 0 Then Exit Sub
        Dim dt As DataTable = objDbfunctions.FunQry_Sys("select * from shercat where id='" & Val(t0.Text) & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then Exit Sub
        Dim r As DataRow = dt.Rows(0)
        t1.Text = r("name").ToString.Trim : t2.Text = r("database_name").ToString.Trim
        t3.Text = r("sh_sabt").ToString.Trim : t4.Text = r("sh_mali").ToString.Trim
        t5.Text = r("sh_egtasadi").ToString.Trim : t6.Text = r("sharh_faliat").ToString.Trim
        c1.Text = r("noe_shakhs").ToString.Trim : c2.Text = r("noe_farei").ToString.Trim
        code_a = r("code_a").ToString.Trim : code_sh = r("code_sh").ToString.Trim : code_dy = r("code_dy").ToString.Trim
        CheckBox1.Checked = dt.Columns.Contains("pishfarz") AndAlso r("pishfarz").ToString = "True"
        For Each box As Control In New Control() {NameLatin, ShenaseMaliyati, KilidKhososi, KilidOmomi}
            box.Text = If(dt.Columns.Contains(box.Name), r(box.Name).ToString.Trim, "")
        Next
        PictureBox1.Image = Nothing
        If Not IsDBNull(r("arm")) AndAlso CType(r("arm"), Byte()).Length > 0 Then
            Try
                PictureBox1.Image = Image.FromStream(New IO.MemoryStream(CType(r("arm"), Byte())))
            Catch ex As Exception
            End Try
        End If
        Dim ad As DataTable = objDbfunctions.FunQry_Sys("select * from Address_shercat where id_shercat='" & Val(t0.Text) & "' ", ClsFunction.DataType.DataTable)
        Dim boxes() As Control = {Frm_EP_Address.t1, Frm_EP_Address.t2, Frm_EP_Address.t3, Frm_EP_Address.t4, Frm_EP_Address.t5, Frm_EP_Address.t6, Frm_EP_Address.t7, Frm_EP_Address.t8}
        Dim cols() As String = {"Ostan", "shahr", "code_posti", "tel", "email", "fax", "veb_site", "Address"}
        For k As Integer = 0 To cols.Length - 1
            boxes(k).Text = If(ad.Rows.Count > 0, ad.Rows(0)(cols(k)).ToString.Trim, "")
        Next
        set_sabt()
    End Sub
End Class
