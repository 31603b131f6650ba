' Partial form code that handles keyboard moves and keeps numeric text boxes formatted while the
' user types. Right and Left arrows switch between TextBoxX11 and TextBoxX12, and Enter in either
' one moves focus to the grid. Each TextChanged handler strips its separators, reformats the
' number and writes it back to the same box. Writing the text back raises TextChanged again, but
' that pass produces the same string, so the loop stops there. After every rewrite the caret goes
' to the end so that typing continues after the last digit.
Option Compare Text

Imports calriro.modul_acc
Imports calriro.fensaroTexbox
Imports calriro.modul_public
Imports calriro.CheckBx

Imports System.Windows.Forms
Imports System.Drawing

Imports mivirel.modul_public_anbar
Imports miritor.modul_public_payrol
Imports Newtonsoft.Json

Partial Public Class Form_Budget_Pishnahadi_Hazine_JariE99_1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter selects column 2 of the grid's first row and uses a sky-blue selection colour. With no
    ''' rows, Rows(0) throws, and the empty Catch leaves focus on the grid without a current cell.
    ''' </summary>
    Private Sub TextBoxX11_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxX11.KeyDown
        If e.KeyCode = Keys.Right Then TextBoxX12.Focus()

        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(2)
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Mirrors TextBoxX11_KeyDown: Left returns to TextBoxX11, and Enter jumps to the grid the same
    ''' way.
    ''' </summary>
    Private Sub TextBoxX12_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxX12.KeyDown
        If e.KeyCode = Keys.Left Then TextBoxX11.Focus()


        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(2)
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub TextBoxX20_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX20.TextChanged

        ' Slashes are removed before Val so reformatting can run again, for example "14020510"
        ' becomes "1402/05/10".
        TextBoxX20.Text = Format(Val(Replace(TextBoxX20.Text, "/", "")), "####/##/##")
        ' Assigning Text moves the caret to the start, so it is set back to the end.
        TextBoxX20.SelectionStart = Len(TextBoxX20.Text)
    End Sub

    Private Sub TextBoxX3_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX3.TextChanged
        ' Commas are removed before CDec and grouping is reapplied, for example "1234567" becomes
        ' "1,234,567".
        TextBoxX3.Text = Format(CDec(Replace(TextBoxX3.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX3.SelectionStart = Len(TextBoxX3.Text)
    End Sub

    Private Sub TextBoxX1_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX1.TextChanged
        ' Same comma-regrouping pattern as TextBoxX3.
        TextBoxX1.Text = Format(CDec(Replace(TextBoxX1.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX1.SelectionStart = Len(TextBoxX1.Text)
    End Sub

    Private Sub TextBoxX2_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX2.TextChanged
        TextBoxX2.Text = Format(CDec(Replace(TextBoxX2.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX2.SelectionStart = Len(TextBoxX2.Text)
    End Sub


    Private Sub TextBoxX4_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX4.TextChanged
        TextBoxX4.Text = Format(CDec(Replace(TextBoxX4.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX4.SelectionStart = Len(TextBoxX4.Text)
    End Sub

    Private Sub TextBoxX6_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX6.TextChanged
        TextBoxX6.Text = Format(CDec(Replace(TextBoxX6.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX6.SelectionStart = Len(TextBoxX6.Text)
    End Sub

    Private Sub TextBoxX7_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX7.TextChanged
        TextBoxX7.Text = Format(CDec(Replace(TextBoxX7.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX7.SelectionStart = Len(TextBoxX7.Text)
    End Sub

    Private Sub TextBoxX5_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX5.TextChanged
        TextBoxX5.Text = Format(CDec(Replace(TextBoxX5.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX5.SelectionStart = Len(TextBoxX5.Text)

        ' The caption is chosen from the value after reformatting: a positive amount picks the
        ' first caption, and anything else picks the second.
        If CDec(Replace(TextBoxX5.Text, ",", "")) > 0 Then
            LabelX7.Text = "کمک اعتبار جاری به عمرانی"
        Else
            LabelX7.Text = "اختلاف جاری"
        End If
    End Sub

    Private Sub TextBoxX9_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX9.TextChanged
        TextBoxX9.Text = Format(CDec(Replace(TextBoxX9.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX9.SelectionStart = Len(TextBoxX9.Text)
    End Sub

    Private Sub TextBoxX10_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX10.TextChanged
        TextBoxX10.Text = Format(CDec(Replace(TextBoxX10.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX10.SelectionStart = Len(TextBoxX10.Text)
    End Sub

    Private Sub TextBoxX8_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX8.TextChanged
        ' Same comma-regrouping pattern as the other amount boxes.
        TextBoxX8.Text = Format(CDec(Replace(TextBoxX8.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX8.SelectionStart = Len(TextBoxX8.Text)
    End Sub
End Class
