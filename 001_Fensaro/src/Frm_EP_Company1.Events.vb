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
End Class

' The company shown (t0, set by a click in the list), the person type, the two search boxes and the
' database-name keys, which had no handler either (shared/unhandled-events.md).
Partial Public Class Frm_EP_Company1

    ''' <summary>The company whose id the list put in t0: its fields, logo and address, then what may be changed (set_sabt).</summary>
    Private Sub t0_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles t0.TextChanged
        If Val(t0.Text) < 1 Then Exit Sub
        Dim cmd As New SqlClient.SqlCommand("select * from shercat where id=@id", set_data.con_Sys)
        cmd.Parameters.AddWithValue("@id", Val(t0.Text))
        Dim dt As New DataTable
        Using adapter As New SqlClient.SqlDataAdapter(cmd)
            adapter.Fill(dt)
        End Using
        If dt.Rows.Count < 1 Then Exit Sub
        Dim r As DataRow = dt.Rows(0)
        Dim text As Func(Of String, String) = Function(col) If(dt.Columns.Contains(col), Trim(r(col).ToString), "")
        t1.Text = text("name")
        c1.Text = text("noe_shakhs")
        c2.Text = text("noe_farei")
        t3.Text = text("sh_sabt")
        t4.Text = text("sh_mali")
        t5.Text = text("sh_egtasadi")
        t6.Text = text("sharh_faliat")
        t2.Text = text("database_name")
        ' The village codes sabt writes back unchanged.
        code_a = text("code_a") : code_sh = text("code_sh") : code_dy = text("code_dy")
        NameLatin.Text = text("NameLatin")
        ShenaseMaliyati.Text = text("ShenaseMaliyati")
        KilidKhososi.Text = text("KilidKhososi")
        KilidOmomi.Text = text("KilidOmomi")
        CheckBox1.Checked = (text("pishfarz") = "1" Or text("pishfarz") = "True")
        PictureBox1.Image = Nothing
        If dt.Columns.Contains("arm") AndAlso TypeOf r("arm") Is Byte() AndAlso DirectCast(r("arm"), Byte()).Length > 0 Then
            Try
                PictureBox1.Image = Image.FromStream(New IO.MemoryStream(DirectCast(r("arm"), Byte())))
            Catch ex As Exception
            End Try
        End If
        Dim adr As New SqlClient.SqlCommand("select ostan, shahr, code_posti, tel, email, fax, veb_site, address from Address_shercat where id_shercat=@id", set_data.con_Sys)
        adr.Parameters.AddWithValue("@id", Val(t0.Text))
        Dim da As New DataTable
        Using adapter As New SqlClient.SqlDataAdapter(adr)
            adapter.Fill(da)
        End Using
        Dim boxes() As Control = {Frm_EP_Address.t1, Frm_EP_Address.t2, Frm_EP_Address.t3, Frm_EP_Address.t4, Frm_EP_Address.t5, Frm_EP_Address.t6, Frm_EP_Address.t7, Frm_EP_Address.t8}
        For i As Integer = 0 To boxes.Length - 1
            boxes(i).Text = If(da.Rows.Count > 0, Trim(da.Rows(0)(i).ToString), "")
        Next
        set_sabt()
    End Sub

    ''' <summary>Only a legal person (حقوقی) has a company kind; a natural person's is "سایر", as sabt leaves it.</summary>
    Private Sub c1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles c1.SelectedIndexChanged
        If c1.SelectedIndex = 1 Then
            c2.Enabled = c1.Enabled
        Else
            c2.SelectedIndex = 0
            c2.Enabled = False
        End If
    End Sub

    ''' <summary>The list shows the companies whose name (t7) and database name (t8) contain what is typed.</summary>
    Private Sub Search_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles t7.TextChanged, t8.TextChanged
        Dim dt As DataTable = TryCast(DataGridView1.DataSource, DataTable)
        If dt Is Nothing Then Exit Sub
        Dim parts As New List(Of String)
        If Trim(t7.Text) <> "" AndAlso dt.Columns.Contains("name") Then parts.Add("name like '%" & LikeText(Trim(t7.Text)) & "%'")
        If Trim(t8.Text) <> "" AndAlso dt.Columns.Contains("database_name") Then parts.Add("database_name like '%" & LikeText(Trim(t8.Text)) & "%'")
        dt.DefaultView.RowFilter = String.Join(" and ", parts.ToArray)
    End Sub

    Private Shared Function LikeText(ByVal s As String) As String
        Return s.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
    End Function

    ''' <summary>A database name is Latin letters, digits and underscores (sabt_eror's rule); other keys are refused.</summary>
    Private Sub DatabaseName_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles t2.KeyPress, t8.KeyPress
        If Char.IsControl(e.KeyChar) Then Exit Sub
        Dim c As Char = e.KeyChar
        If Not ((c >= "A"c And c <= "Z"c) Or (c >= "a"c And c <= "z"c) Or (c >= "0"c And c <= "9"c) Or c = "_"c) Then e.Handled = True
    End Sub
End Class

' The two search boxes search one at a time: entering one clears the other (as the search boxes of
' Frm_jadavele_paye_sazman do), and the list's filter follows through Search_TextChanged.
Partial Public Class Frm_EP_Company1
    Private Sub t7_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles t7.Enter
        t8.Clear()
    End Sub

    Private Sub t8_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles t8.Enter
        t7.Clear()
    End Sub
End Class
