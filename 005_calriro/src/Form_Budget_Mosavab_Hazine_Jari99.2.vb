' Code-behind for a budget approval form. Enter in the header text boxes moves the cursor into the
' grid, and Load sets up the layout, a combo item and the window title from set_narmafzar.NoeMali
' and salmali. Each amount text box is reformatted with thousands separators as the user types.
' Every TextChanged handler writes its own Text, which can raise the event again; the second pass
' reproduces the same string, so the text settles. String comparisons in this file ignore case
' because of Option Compare Text.
Option Compare Text

Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports Excel = Microsoft.Office.Interop.Excel
Imports DevComponents.DotNetBar.Rendering

Partial Public Class Form_Budget_Mosavab_Hazine_Jari99
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Right arrow jumps to TextBoxX12, and Left in TextBoxX12 jumps back, so the two boxes act as
    ''' a pair.
    ''' </summary>
    Private Sub TextBoxX11_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX11.KeyDown
        If e.KeyCode = Keys.Right Then TextBoxX12.Focus()
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue
                Me.ActiveControl = DataGridView1
                ' Enter lands on column index 4 of the first row. If the grid has no rows, Rows(0)
                ' throws, and the empty Catch leaves focus where it was.
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(4)
            Catch ex As Exception
            End Try
        End If
    End Sub
    Private Sub Form_Budget_Pishnahadi_Hazine_Jari_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' SetCodeBodje runs before any of the visibility and caption changes below.
        SetCodeBodje()


        If set_narmafzar.NoeMali = 5 Then
            GroupPanel1.Visible = False
            ' Setting the minimum and maximum size to the same 836x649 stops the user resizing the
            ' form once GroupPanel1 is hidden.
            Me.MinimumSize = New Size(836, 649)
            Me.MaximumSize = New Size(836, 649)
            Me.Size = New Size(836, 649)
            Me.StartPosition = FormStartPosition.CenterScreen
        End If
        If set_narmafzar.NoeMali = 3 Then
            ' Val reads salmali numerically. For example, "1395" gives 1395, which is below 1396
            ' and shows the rural-services caption, while "1396" or later clears the caption.
            If Val(salmali) < 1396 Then
                ComboItem3.Text = "وظیفه خدمات روستایی"
            Else
                ComboItem3.Text = ""
            End If
        End If

        If set_narmafzar.NoeMali = 1 Then ComboItem3.Text = "وظیفه خدمات شهری"
        ' Values 1 and 3 are excluded here so that the captions set just above are not
        ' overwritten.
        If set_narmafzar.NoeMali <> 1 And set_narmafzar.NoeMali <> 3 Then ComboItem3.Text = ""
        If set_narmafzar.NoeMali = 5 Then
            LabelX1.Visible = False
            ComboBoxEx1.Visible = False
        End If
        If set_narmafzar.NoeMali = 3 Then
            ' The leading spaces push the title text along the caption bar. Only NoeMali 3 adds
            ' name_dy to the title.
            Me.Text = "                                                                       مصوب کردن بودجه پیشنهادی _ برآور مصارف - دهیاری " & name_dy & "_سال" & salmali
        Else
            Me.Text = "                                                                       مصوب کردن بودجه پیشنهادی _ برآور مصارف_سال" & salmali
        End If
    End Sub
    Private Sub TextBoxX12_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX12.KeyDown
        If e.KeyCode = Keys.Left Then TextBoxX11.Focus()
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
    ''' Unlike the other two boxes, this one enters the grid at column 1 and uses a white selection
    ''' color.
    ''' </summary>
    Private Sub TextBoxX20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX20.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(1)
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub TextBoxX20_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX20.TextChanged
        ' Slashes are stripped before Val and then put back by the mask. For example, typing
        ' "13990101" gives 13990101, which formats as "1399/01/01", and a later pass reads back
        ' the same number.
        TextBoxX20.Text = Format(Val(Replace(TextBoxX20.Text, "/", "")), "####/##/##")
        ' The cursor is moved to the end because assigning Text would otherwise leave the next
        ' keystroke in the wrong place.
        TextBoxX20.SelectionStart = Len(TextBoxX20.Text)
    End Sub

    Private Sub TextBoxX3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX3.TextChanged
        ' Existing commas are removed before CDec so the value can be regrouped. For example,
        ' "1234567" becomes "1,234,567", and "1,234,5678" becomes "12,345,678".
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
        ' The label reads the value back after it has been formatted. For example, "5,000" parses
        ' to 5000, which is positive, so the label shows the current-to-development transfer
        ' caption; zero or a negative value shows the current-difference caption.
        If CDec(Replace(TextBoxX5.Text, ",", "")) > 0 Then LabelX7.Text = "کمک اعتبار جاری به عمرانی" Else LabelX7.Text = "اختلاف جاری"

    End Sub

    Private Sub TextBoxX9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX9.TextChanged
        TextBoxX9.Text = Format(CDec(Replace(TextBoxX9.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX9.SelectionStart = Len(TextBoxX9.Text)
    End Sub

    Private Sub TextBoxX10_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX10.TextChanged
        TextBoxX10.Text = Format(CDec(Replace(TextBoxX10.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX10.SelectionStart = Len(TextBoxX10.Text)
    End Sub

    ''' <summary>
    ''' Same comma-grouping and cursor handling as the other amount boxes.
    ''' </summary>
    Private Sub TextBoxX8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX8.TextChanged
        TextBoxX8.Text = Format(CDec(Replace(TextBoxX8.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX8.SelectionStart = Len(TextBoxX8.Text)
    End Sub
End Class
