' Part of a form class that formats numeric entry boxes as the user types and moves keyboard focus
' from entry boxes into DataGridView1. Each TextChanged handler strips its separators, parses the
' rest as a number and writes back a formatted string. Once the text is already formatted, writing
' it back gives the same string, so the handler does not keep reformatting. The KeyDown handlers
' share DataGridView1's default selection colour: the TextBoxX11 and TextBoxX12 path sets it to
' SkyBlue and lands on column 4, while the TextBoxX20 path sets it to White and lands on column 1.
Option Compare Text

Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.Controls
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Form_Budget_Mosavab_Daramad1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Right arrow here and Left arrow in TextBoxX12 move focus between the pair of boxes; Enter
    ''' from either box jumps to the first grid row.
    ''' </summary>
    Private Sub TextBoxX11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX11.KeyDown
        If e.KeyCode = Keys.Right Then
            TextBoxX12.Focus()

        End If
        If e.KeyCode = Keys.Enter Then
            Try

                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue
                Me.ActiveControl = DataGridView1
                ' If the grid has no rows, Rows(0) throws and the empty Catch drops it, so the
                ' grid keeps focus but no current cell is set.
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(4)

            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub TextBoxX12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX12.KeyDown
        If e.KeyCode = Keys.Left Then
            TextBoxX11.Focus()

        End If
        If e.KeyCode = Keys.Enter Then
            Try

                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(4)

            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Unlike TextBoxX11 and TextBoxX12, this handler checks no key code, so any key pressed in
    ''' TextBoxX20 sends focus to column 1 of the first row.
    ''' </summary>
    Private Sub TextBoxX20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX20.KeyDown
        Try

            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(1)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub TextBoxX20_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX20.TextChanged
        ' Slashes are removed before Val reads the digits, so earlier formatting does not break
        ' parsing; for example "14020115" becomes "1402/01/15".
        TextBoxX20.Text = Format(Val(Replace(TextBoxX20.Text, "/", "")), "####/##/##")
        ' Writing Text puts the caret back at the start, so it is moved to the end to let typing
        ' continue after the last digit.
        TextBoxX20.SelectionStart = Len(TextBoxX20.Text)
    End Sub

    Private Sub TextBoxX3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX3.TextChanged
        ' Commas are stripped before CDec so that already grouped text parses again; typing a
        ' digit after "123,456" gives "1234567", shown as "1,234,567".
        TextBoxX3.Text = Format(CDec(Replace(TextBoxX3.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX3.SelectionStart = Len(TextBoxX3.Text)
    End Sub

    Private Sub TextBoxX1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        TextBoxX1.TextChanged
        TextBoxX1.Text = Format(CDec(Replace(TextBoxX1.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX1.SelectionStart = Len(TextBoxX1.Text)

    End Sub

    Private Sub TextBoxX2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        TextBoxX2.TextChanged
        TextBoxX2.Text = Format(CDec(Replace(TextBoxX2.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX2.SelectionStart = Len(TextBoxX2.Text)

    End Sub

    Private Sub TextBoxX4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        TextBoxX4.TextChanged
        TextBoxX4.Text = Format(CDec(Replace(TextBoxX4.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX4.SelectionStart = Len(TextBoxX4.Text)

    End Sub

    Private Sub TextBoxX6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        TextBoxX6.TextChanged
        TextBoxX6.Text = Format(CDec(Replace(TextBoxX6.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX6.SelectionStart = Len(TextBoxX6.Text)

    End Sub

    Private Sub TextBoxX7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        TextBoxX7.TextChanged
        TextBoxX7.Text = Format(CDec(Replace(TextBoxX7.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX7.SelectionStart = Len(TextBoxX7.Text)

    End Sub

    Private Sub TextBoxX5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        TextBoxX5.TextChanged
        TextBoxX5.Text = Format(CDec(Replace(TextBoxX5.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX5.SelectionStart = Len(TextBoxX5.Text)

        ' The amount is read again from the freshly formatted text; a positive value selects the
        ' first label caption, and zero or a negative value selects the second.
        If CDec(Replace(TextBoxX5.Text, ",", "")) > 0 Then
            LabelX7.Text = "کمک اعتبار جاری به عمرانی"
        Else
            LabelX7.Text = "اختلاف جاری"

        End If
    End Sub

    Private Sub TextBoxX9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        TextBoxX9.TextChanged
        TextBoxX9.Text = Format(CDec(Replace(TextBoxX9.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX9.SelectionStart = Len(TextBoxX9.Text)

    End Sub

    Private Sub TextBoxX10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    TextBoxX10.TextChanged
        TextBoxX10.Text = Format(CDec(Replace(TextBoxX10.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX10.SelectionStart = Len(TextBoxX10.Text)

    End Sub

    Private Sub TextBoxX8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        TextBoxX8.TextChanged
        TextBoxX8.Text = Format(CDec(Replace(TextBoxX8.Text, ",", "")), "###,###,###,###,###,###,###,###")
        ' TextBoxX8 uses the same strip-and-regroup step as the other amount boxes, with no extra
        ' logic.
        TextBoxX8.SelectionStart = Len(TextBoxX8.Text)

    End Sub

End Class
