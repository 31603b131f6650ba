' Formats and routes keyboard input on this budget amendment form, and adjusts its layout and
' captions to the fiscal mode held in NoeMali. On load, SetCodeBodje runs first, then NoeMali,
' salmali and name_dy decide which controls show, the form size, the ComboItem3 caption and the
' window title. Arrow keys move focus between TextBoxX11 and TextBoxX12, and Enter in TextBoxX11,
' TextBoxX12 or TextBoxX20 moves focus into the first row of DataGridView1. Each amount box strips
' and re-adds thousands separators on every edit, and TextBoxX20 keeps a slash-separated date
' mask.
Option Compare Text
Partial Public Class Form_Budget_Motamem_Hazine_Jari99
    Inherits System.Windows.Forms.Form

    Private Sub TextBoxX11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX11.KeyDown
        If e.KeyCode = Keys.Right Then
            TextBoxX12.Focus()
        End If
        ' Enter hands focus to the grid at row 0, column index 4. If the grid has no rows or too
        ' few columns, the indexing throws and the empty Catch swallows it, so focus has moved but
        ' the current cell stays as it was.
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(4)
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub Form_Budget_Pishnahadi_Hazine_Jari_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' SetCodeBodje runs before any NoeMali check.
        SetCodeBodje()
        If NoeMali = 5 Then GroupPanel1.Visible = False
        If NoeMali = 5 Then
            ' Setting MinimumSize and MaximumSize to the same 836x649 value keeps the user from
            ' resizing the form in mode 5.
            Me.MinimumSize = New System.Drawing.Size(836, 649)
            Me.MaximumSize = New System.Drawing.Size(836, 649)
            Me.Size = New System.Drawing.Size(836, 649)
            Me.StartPosition = FormStartPosition.CenterScreen
        End If
        If NoeMali = 3 Then
            ' Val gives 0 for an empty or non-numeric salmali, so such a value takes the pre-1396
            ' branch.
            If Val(salmali) < 1396 Then
                ComboItem3.Text = "وظیفه خدمات روستایی"
            Else
                ComboItem3.Text = ""
            End If
        End If
        If NoeMali = 1 Then ComboItem3.Text = "وظیفه خدمات شهری"
        ' Any mode other than 1 or 3 blanks the caption, so the mode 5 branch above is always
        ' followed by this blanking.
        If NoeMali <> 1 And NoeMali <> 3 Then ComboItem3.Text = ""

        If NoeMali = 5 Then LabelX1.Visible = False
        If NoeMali = 5 Then ComboBoxEx1.Visible = False
        ' Only mode 3 puts name_dy into the title. Every other mode shows just the year.
        If NoeMali = 3 Then
            Me.Text = "                                                                  اصلاح و متمم مصوب بودجه - برآور مصارف - دهیاری " & name_dy & "_سال" & salmali
        Else
            Me.Text = "                                                                  اصلاح و متمم مصوب بودجه - برآور مصارف - سال " & salmali
        End If
    End Sub

    Private Sub TextBoxX12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX12.KeyDown
        If e.KeyCode = Keys.Left Then
            TextBoxX11.Focus()
        End If
        ' This is the mirror of TextBoxX11: Left returns to it, and Enter enters the grid at the
        ' same cell.
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(4)
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub TextBoxX20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX20.KeyDown
        ' بعد از زدن اینتر بشیه کنترل ها
        If e.KeyCode = Keys.Enter Then
            Try
                ' Unlike the amount boxes, this path uses a white selection color and lands on
                ' column index 1 of the first row.
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(1) 'This assumes your grid has rows already.
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub TextBoxX20_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX20.TextChanged
        ' Slashes are removed, the digits are read as a number, and the mask is applied again. For
        ' example, typing 14020105 gives 1402/01/05. Assigning Text raises TextChanged again, but
        ' reformatting text that is already formatted returns the same string.
        TextBoxX20.Text = Format(Val(Replace(TextBoxX20.Text, "/", "")), "####/##/##")
        ' Assigning Text moves the caret, so it is put back at the end to let typing continue.
        TextBoxX20.SelectionStart = Len(TextBoxX20.Text)
    End Sub


    Private Sub TextBoxX3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX3.TextChanged
        ' Commas are stripped before CDec and grouping is added back. For example, 1,2345 becomes
        ' 12345 and shows as 12,345. With "#" placeholders, a value of 0 formats as an empty
        ' string.
        TextBoxX3.Text = Format(CDec(Replace(TextBoxX3.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX3.SelectionStart = Len(TextBoxX3.Text)
    End Sub
    Private Sub TextBoxX1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged
        TextBoxX1.Text = Format(CDec(Replace(TextBoxX1.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX1.SelectionStart = Len(TextBoxX1.Text)
    End Sub
    Private Sub TextBoxX2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX2.TextChanged
        TextBoxX2.Text = Format(CDec(Replace(TextBoxX2.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX2.SelectionStart = Len(TextBoxX2.Text)
    End Sub
    Private Sub TextBoxX4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged
        TextBoxX4.Text = Format(CDec(Replace(TextBoxX4.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX4.SelectionStart = Len(TextBoxX4.Text)
    End Sub

    Private Sub TextBoxX6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX6.TextChanged
        TextBoxX6.Text = Format(CDec(Replace(TextBoxX6.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX6.SelectionStart = Len(TextBoxX6.Text)
    End Sub
    Private Sub TextBoxX7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX7.TextChanged
        TextBoxX7.Text = Format(CDec(Replace(TextBoxX7.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX7.SelectionStart = Len(TextBoxX7.Text)
    End Sub

    Private Sub TextBoxX5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX5.TextChanged
        TextBoxX5.Text = Format(CDec(Replace(TextBoxX5.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX5.SelectionStart = Len(TextBoxX5.Text)
        ' The label text follows the sign of the parsed amount. A value above 0 selects the
        ' transfer caption, and 0 or a negative value selects the difference caption.
        If CDec(Replace(TextBoxX5.Text, ",", "")) > 0 Then
            LabelX7.Text = "کمک اعتبار جاری به عمرانی"
        Else
            LabelX7.Text = "اختلاف جاری"
        End If
    End Sub

    Private Sub TextBoxX9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX9.TextChanged
        TextBoxX9.Text = Format(CDec(Replace(TextBoxX9.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX9.SelectionStart = Len(TextBoxX9.Text)
    End Sub
    Private Sub TextBoxX10_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX10.TextChanged
        TextBoxX10.Text = Format(CDec(Replace(TextBoxX10.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX10.SelectionStart = Len(TextBoxX10.Text)
    End Sub

    Private Sub TextBoxX8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX8.TextChanged
        ' This box uses the same comma reformatting and caret placement as the other amount boxes.
        TextBoxX8.Text = Format(CDec(Replace(TextBoxX8.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX8.SelectionStart = Len(TextBoxX8.Text)
    End Sub

End Class
