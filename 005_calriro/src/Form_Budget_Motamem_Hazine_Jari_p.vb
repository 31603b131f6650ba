' Form logic for a budget screen that lays itself out on load and keeps its text boxes formatted
' as the user types. On load, the NoeMali value read from set_narmafzar decides the panel
' visibility, a fixed window size, ComboItem3's text and the title. Some branches also depend on
' set_data.salmali and name_dy. Most text boxes rewrite their own contents into comma-grouped
' numbers on every change, and TextBoxX20 is kept in a slash-separated date shape. Any key pressed
' in TextBoxX20 moves focus into DataGridView1.
Option Compare Text
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Partial Public Class Form_Budget_Motamem_Hazine_Jari_p
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets handlers declared with Handles attach to these menu items, buttons and grid
    ''' columns.
    ''' </summary>
    Friend WithEvents برآوردهزینههایعمرانیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ثبتبودجهپیشنهادیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تنظیماتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridViewTextBoxColumn58 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Runs on any key, not just Enter, so the first keystroke in the date box sends the user into
    ''' the grid.
    ''' </summary>
    Private Sub TextBoxX20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX20.KeyDown
        Try
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            Me.ActiveControl = Me.DataGridView1
            ' Rows(0) fails when the grid has no rows; the empty Catch then leaves focus on the
            ' grid without a current cell.
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(1)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Form_Budget_Pishnahadi_Hazine_Jari_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Setting MinimumSize and MaximumSize to the same value as Size locks the window at
        ' 836x649 once the group panel is hidden.
        If set_narmafzar.NoeMali = 5 Then
            GroupPanel1.Visible = False
            MinimumSize = New Size(836, 649)
            MaximumSize = New Size(836, 649)
            Size = New Size(836, 649)
            StartPosition = FormStartPosition.CenterScreen
        End If

        If set_narmafzar.NoeMali = 3 Then

            ' Val gives 0 for a non-numeric year, so such a year also takes the first branch.
            If Val(set_data.salmali) < 1396 Then
                ComboItem3.Text = "وظیفه خدمات روستایی"
            Else
                ComboItem3.Text = ""
            End If

        End If

        If set_narmafzar.NoeMali = 1 Then
            ComboItem3.Text = "وظیفه خدمات شهری"
        End If
        ' Any NoeMali other than 1 or 3 clears ComboItem3. Together with the branches above, every
        ' value ends with a defined text.
        If set_narmafzar.NoeMali <> 1 And set_narmafzar.NoeMali <> 3 Then
            ComboItem3.Text = ""
        End If
        If set_narmafzar.NoeMali = 5 Then
            LabelX1.Visible = False
            ComboBoxEx1.Visible = False
        End If

        If set_narmafzar.NoeMali = 3 Then
            ' The leading spaces push the caption text toward the centre of the title bar. Only
            ' this branch includes name_dy.
            Text = "                                                            اصلاح و متمم پیشنهادی بودجه - هزینه های جاری - دهیاری " & name_dy & "_سال" & set_data.salmali
        Else
            Text = "                                                            اصلاح و متمم پیشنهادی بودجه - هزینه های جاری_سال" & set_data.salmali
        End If
    End Sub


    Private Sub TextBoxX20_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX20.TextChanged
        ' Slashes are stripped before reformatting, so the handler's own assignment re-raises
        ' TextChanged with stable text. For example, 13990101 becomes 1399/01/01, which strips
        ' back to 13990101 and formats the same.
        TextBoxX20.Text = Format(Val(Replace(TextBoxX20.Text, "/", "")), "####/##/##")
        ' Moving the caret to the end keeps typing appending after each reformat, since assigning
        ' Text resets it.
        TextBoxX20.SelectionStart = Len(TextBoxX20.Text)
    End Sub


    Private Sub TextBoxX3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX3.TextChanged
        ' Commas are removed before CDec and re-inserted by the pattern. For example, typing
        ' 1234567 shows 1,234,567. The reassignment raises TextChanged once more, but the text is
        ' already in its final form.
        TextBoxX3.Text = Format(CDec(Replace(TextBoxX3.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX3.SelectionStart = Len(TextBoxX3.Text)
    End Sub



    Private Sub TextBoxX1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged
        TextBoxX1.Text = Format(CDec(Replace(TextBoxX1.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX1.SelectionStart = Len(TextBoxX1.Text)
    End Sub

    Private Sub TextBoxX2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX2.TextChanged
        TextBoxX2.Text = Format(CDec(Replace(TextBoxX2.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX2.SelectionStart = Len(TextBoxX2.Text)
    End Sub

    Private Sub TextBoxX4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged

        TextBoxX4.Text = Format(CDec(Replace(TextBoxX4.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX4.SelectionStart = Len(TextBoxX4.Text)
    End Sub

    Private Sub TextBoxX6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX6.TextChanged

        TextBoxX6.Text = Format(CDec(Replace(TextBoxX6.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX6.SelectionStart = Len(TextBoxX6.Text)
    End Sub

    Private Sub TextBoxX7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX7.TextChanged

        TextBoxX7.Text = Format(CDec(Replace(TextBoxX7.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX7.SelectionStart = Len(TextBoxX7.Text)
    End Sub

    Private Sub TextBoxX5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX5.TextChanged
        ' Formatting runs before the sign test, so the test re-parses the comma-grouped text.
        TextBoxX5.Text = Format(CDec(Replace(TextBoxX5.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX5.SelectionStart = Len(TextBoxX5.Text)
        ' Only a strictly positive amount selects the first caption. Zero and negative values both
        ' get the second.
        If CDec(Replace(TextBoxX5.Text, ",", "")) > 0 Then
            LabelX7.Text = "کمک اعتبار جاری به عمرانی"
        Else
            LabelX7.Text = "اختلاف جاری"
        End If


    End Sub

    Private Sub TextBoxX9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX9.TextChanged

        TextBoxX9.Text = Format(CDec(Replace(TextBoxX9.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX9.SelectionStart = Len(TextBoxX9.Text)
    End Sub

    Private Sub TextBoxX10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX10.TextChanged

        TextBoxX10.Text = Format(CDec(Replace(TextBoxX10.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX10.SelectionStart = Len(TextBoxX10.Text)
    End Sub

    Private Sub TextBoxX8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX8.TextChanged
        ' Same comma-grouping as the other amount boxes. The final text box in the class has no
        ' extra side effects.
        TextBoxX8.Text = Format(CDec(Replace(TextBoxX8.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX8.SelectionStart = Len(TextBoxX8.Text)

    End Sub
End Class
