' Sets up this budget form's layout and caption at load time from the mode value
' set_narmafzar.NoeMali, and reformats several text boxes as the user types. Load calls
' set_data.SetCodeBodje first. It then hides or locks parts of the form, chooses the ComboItem3
' text from the mode and set_data.salmali, and builds the title. Each TextChanged handler strips
' separators, writes the value back formatted and puts the caret at the end. Writing Text raises
' TextChanged again, and that second pass settles because the formatted string comes out
' unchanged.
Option Compare Text
Imports calriro.modPublic
Imports DevComponents.DotNetBar
Partial Public Class Form_Budget_Motamem_Hazine_Jari_p99
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any key in TextBoxX20 moves focus to the second cell of the grid's first row. The white
    ''' selection colour hides the highlight there. If the grid has no rows, Rows(0) throws and the
    ''' Catch ignores it.
    ''' </summary>
    Private Sub TextBoxX20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX20.KeyDown
        Try
            Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            Me.ActiveControl = Me.DataGridView1
            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(1)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Form_Budget_Pishnahadi_Hazine_Jari_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs before any mode or year check below.
        set_data.SetCodeBodje()

        ' Mode 5 hides GroupPanel1 and fixes the window at 836x649, because minimum, maximum and
        ' current size are all set to the same value.
        If set_narmafzar.NoeMali = 5 Then
            Me.GroupPanel1.Visible = False
            Me.MinimumSize = New Size(836, 649)
            Me.MaximumSize = New Size(836, 649)
            Me.Size = New Size(836, 649)
            Me.StartPosition = FormStartPosition.CenterScreen
        End If

        ' In mode 3 the rural caption appears only for years before 1396, so salmali "1395" gives
        ' Val 1395 and shows it, while "1396" clears it.
        If set_narmafzar.NoeMali = 3 Then
            If Val(set_data.salmali) < 1396 Then
                Me.ComboItem3.Text = "وظیفه خدمات روستایی"
            Else
                Me.ComboItem3.Text = ""
            End If
        End If

        If set_narmafzar.NoeMali = 1 Then
            Me.ComboItem3.Text = "وظیفه خدمات شهری"
        End If

        ' Covers every mode other than 1 and 3, so ComboItem3 is set on every load.
        If set_narmafzar.NoeMali <> 1 And set_narmafzar.NoeMali <> 3 Then
            Me.ComboItem3.Text = ""
        End If

        ' Mode 5 also hides the combo box and its label, along with the panel hidden earlier.
        If set_narmafzar.NoeMali = 5 Then
            Me.LabelX1.Visible = False
            Me.ComboBoxEx1.Visible = False
        End If
        ' Only mode 3 adds name_dy to the caption. Both captions end with the fiscal year.
        If set_narmafzar.NoeMali = 3 Then
            Me.Text = "                                                             اصلاح و متمم پیشنهادی بودجه - برآور مصارف - دهیاری " & name_dy & "_سال" & set_data.salmali
        Else
            Me.Text = "                                                             اصلاح و متمم پیشنهادی بودجه - برآور مصارف_سال" & set_data.salmali

        End If

    End Sub

    Private Sub TextBoxX20_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX20.TextChanged
        ' Slashes are removed before reformatting, so "1399/01/05" becomes 13990105 and formats
        ' back to "1399/01/05".
        Me.TextBoxX20.Text = Format(Val(Replace(Me.TextBoxX20.Text, "/", "")), "####/##/##")
        ' Keeps the caret at the end so typing continues after the newly formatted text.
        Me.TextBoxX20.SelectionStart = Len(Me.TextBoxX20.Text)
    End Sub

    Private Sub TextBoxX3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX3.TextChanged
        ' Commas are removed before CDec, so "1234567" or "1,234,567" both show as "1,234,567".
        Me.TextBoxX3.Text = Format(CDec(Replace(Me.TextBoxX3.Text, ",", "")), "###,###,###,###,###,###,###,###")
        Me.TextBoxX3.SelectionStart = Len(Me.TextBoxX3.Text)
    End Sub

    Private Sub TextBoxX1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged
        Me.TextBoxX1.Text = Format(CDec(Replace(Me.TextBoxX1.Text, ",", "")), "###,###,###,###,###,###,###,###")
        Me.TextBoxX1.SelectionStart = Len(Me.TextBoxX1.Text)
    End Sub

    Private Sub TextBoxX2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX2.TextChanged
        Me.TextBoxX2.Text = Format(CDec(Replace(Me.TextBoxX2.Text, ",", "")), "###,###,###,###,###,###,###,###")
        Me.TextBoxX2.SelectionStart = Len(Me.TextBoxX2.Text)
    End Sub

    Private Sub TextBoxX4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged
        Me.TextBoxX4.Text = Format(CDec(Replace(Me.TextBoxX4.Text, ",", "")), "###,###,###,###,###,###,###,###")
        Me.TextBoxX4.SelectionStart = Len(Me.TextBoxX4.Text)
    End Sub

    Private Sub TextBoxX6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX6.TextChanged
        Me.TextBoxX6.Text = Format(CDec(Replace(Me.TextBoxX6.Text, ",", "")), "###,###,###,###,###,###,###,###")
        Me.TextBoxX6.SelectionStart = Len(Me.TextBoxX6.Text)
    End Sub


    Private Sub TextBoxX7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX7.TextChanged
        Me.TextBoxX7.Text = Format(CDec(Replace(Me.TextBoxX7.Text, ",", "")), "###,###,###,###,###,###,###,###")
        Me.TextBoxX7.SelectionStart = Len(Me.TextBoxX7.Text)

    End Sub

    Private Sub TextBoxX5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX5.TextChanged
        Me.TextBoxX5.Text = Format(CDec(Replace(Me.TextBoxX5.Text, ",", "")), "###,###,###,###,###,###,###,###")
        Me.TextBoxX5.SelectionStart = Len(Me.TextBoxX5.Text)
        ' The caption follows the sign of the amount: a positive value gets the first caption, and
        ' zero or a negative value gets the second.
        If CDec(Replace(Me.TextBoxX5.Text, ",", "")) > 0 Then
            Me.LabelX7.Text = "کمک اعتبار جاری به عمرانی"
        Else
            Me.LabelX7.Text = "اختلاف جاری"
        End If
    End Sub

    Private Sub TextBoxX9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX9.TextChanged
        ' Uses the same comma formatting as the other amount boxes.
        Me.TextBoxX9.Text = Format(CDec(Replace(Me.TextBoxX9.Text, ",", "")), "###,###,###,###,###,###,###,###")
        Me.TextBoxX9.SelectionStart = Len(Me.TextBoxX9.Text)
    End Sub

    Private Sub TextBoxX10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX10.TextChanged
        Me.TextBoxX10.Text = Format(CDec(Replace(Me.TextBoxX10.Text, ",", "")), "###,###,###,###,###,###,###,###")
        Me.TextBoxX10.SelectionStart = Len(Me.TextBoxX10.Text)
    End Sub

    Private Sub TextBoxX8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX8.TextChanged
        ' Uses the same comma formatting as the other amount boxes.
        Me.TextBoxX8.Text = Format(CDec(Replace(Me.TextBoxX8.Text, ",", "")), "###,###,###,###,###,###,###,###")
        Me.TextBoxX8.SelectionStart = Len(Me.TextBoxX8.Text)
    End Sub

End Class
