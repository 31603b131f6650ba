' Drives a data-entry form. Keyboard handlers move focus between two text boxes and hand it to
' DataGridView1 at a fixed cell. The Load handler shows, hides, sizes and titles controls
' according to the shared values NoeMali and salmali. TextChanged handlers rewrite the numeric
' boxes with thousands separators, and TextBoxX20 as a slashed date, while the user types. Each
' reformatting handler strips its separators before parsing, so it can run again on its own
' output.
Option Compare Text

Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports Janus.Windows.EditControls
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop.Excel

Partial Public Class Form_Budget_Motamem_Hazine_Jari
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Right arrow jumps to TextBoxX12 and Enter hands focus to the grid's first row at column
    ''' index 4; TextBoxX12 mirrors this with Left arrow.
    ''' </summary>
    Private Sub TextBoxX11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX11.KeyDown
        If e.KeyCode = Keys.Right Then
            TextBoxX12.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            ' ActiveControl is set before CurrentCell, so if the grid has no rows or fewer than
            ' five columns, the exception from Rows(0).Cells(4) is swallowed and focus still lands
            ' on the grid, just without a chosen cell.
            Try
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue
                Me.ActiveControl = DataGridView1
                Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(4)
            Catch ex As Exception
            End Try
        End If


    End Sub

    Private Sub Form_Budget_Pishnahadi_Hazine_Jari_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting minimum and maximum to the same size stops resizing, so the form stays at 836 by
        ' 649 once GroupPanel1 is hidden.
        If NoeMali = 5 Then
            GroupPanel1.Visible = False
            Me.MinimumSize = New System.Drawing.Size(836, 649)
            Me.MaximumSize = New System.Drawing.Size(836, 649)
            Me.Size = New System.Drawing.Size(836, 649)

            Me.StartPosition = FormStartPosition.CenterScreen
        End If
        If NoeMali = 3 Then
            ' Val yields 0 for a non-numeric salmali, which takes this first branch.
            If Val(salmali) < 1396 Then
                ComboItem3.Text = "وظیفه خدمات روستایی"
            Else
                ComboItem3.Text = ""
            End If

        End If
        If NoeMali = 1 Then
            ComboItem3.Text = "وظیفه خدمات شهری"
        End If
        ' Any NoeMali other than 1 or 3, including 5, leaves ComboItem3 blank.
        If NoeMali <> 1 And NoeMali <> 3 Then
            ComboItem3.Text = ""
        End If
        If NoeMali = 5 Then
            LabelX1.Visible = False
            ComboBoxEx1.Visible = False
        End If
        ' The leading spaces push the title text along the caption bar; only NoeMali 3 adds
        ' name_dy before the year.
        If NoeMali = 3 Then
            Me.Text = "                                                                  اصلاح و متمم مصوب بودجه - هزینه های جاری - دهیاری " & name_dy & "_سال" & salmali
        Else
            Me.Text = "                                                                  اصلاح و متمم مصوب بودجه - هزینه های جاری - سال " & salmali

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
                Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(4)
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Enter handling above, any key pressed here moves focus to the grid, at row 0,
    ''' column index 1, with a white selection color instead of sky blue.
    ''' </summary>
    Private Sub TextBoxX20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX20.KeyDown
        Try
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            Me.ActiveControl = DataGridView1
            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(1)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TextBoxX20_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX20.TextChanged
        ' Slashes are removed before Val so the handler can re-read its own output, e.g. typing
        ' 13990101 gives 1399/01/01, and running again on that gives the same string.
        TextBoxX20.Text = Format(Val(Replace(TextBoxX20.Text, "/", "")), "####/##/##")
        ' Assigning Text moves the caret, so it is put back at the end to let typing continue.
        Me.TextBoxX20.SelectionStart = Len(TextBoxX20.Text)

    End Sub

    Private Sub TextBoxX3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX3.TextChanged
        ' Commas are stripped before CDec and put back by the format, e.g. 1234567 becomes
        ' 1,234,567; text CDec cannot parse makes it throw out of this handler, as none of these
        ' numeric handlers catch.
        TextBoxX3.Text = Format(CDec(Replace(TextBoxX3.Text, ",", "")), "###,###,###,###,###,###,###,###")
        Me.TextBoxX3.SelectionStart = Len(TextBoxX3.Text)

    End Sub

    Private Sub TextBoxX1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged
        TextBoxX1.Text = Format(CDec(Replace(TextBoxX1.Text, ",", "")), "###,###,###,###,###,###,###,###")
        Me.TextBoxX1.SelectionStart = Len(TextBoxX1.Text)

    End Sub

    Private Sub TextBoxX2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX2.TextChanged
        TextBoxX2.Text = Format(CDec(Replace(TextBoxX2.Text, ",", "")), "###,###,###,###,###,###,###,###")
        Me.TextBoxX2.SelectionStart = Len(TextBoxX2.Text)

    End Sub

    Private Sub TextBoxX4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged
        TextBoxX4.Text = Format(CDec(Replace(TextBoxX4.Text, ",", "")), "###,###,###,###,###,###,###,###")
        Me.TextBoxX4.SelectionStart = Len(TextBoxX4.Text)
    End Sub

    Private Sub TextBoxX6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX6.TextChanged
        TextBoxX6.Text = Format(CDec(Replace(TextBoxX6.Text, ",", "")), "###,###,###,###,###,###,###,###")
        Me.TextBoxX6.SelectionStart = Len(TextBoxX6.Text)

    End Sub

    Private Sub TextBoxX7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX7.TextChanged
        TextBoxX7.Text = Format(CDec(Replace(TextBoxX7.Text, ",", "")), "###,###,###,###,###,###,###,###")
        Me.TextBoxX7.SelectionStart = Len(TextBoxX7.Text)

    End Sub

    Private Sub TextBoxX5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX5.TextChanged
        TextBoxX5.Text = Format(CDec(Replace(TextBoxX5.Text, ",", "")), "###,###,###,###,###,###,###,###")
        Me.TextBoxX5.SelectionStart = Len(TextBoxX5.Text)
        ' The sign is read again from the reformatted text; a positive amount selects the first
        ' label text, while zero or a negative amount selects the second.
        If CDec(Replace(TextBoxX5.Text, ",", "")) > 0 Then
            LabelX7.Text = "کمک اعتبار جاری به عمرانی"
        Else
            LabelX7.Text = "اختلاف جاری"

        End If

    End Sub

    Private Sub TextBoxX9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX9.TextChanged
        TextBoxX9.Text = Format(CDec(Replace(TextBoxX9.Text, ",", "")), "###,###,###,###,###,###,###,###")
        Me.TextBoxX9.SelectionStart = Len(TextBoxX9.Text)
    End Sub

    Private Sub TextBoxX10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX10.TextChanged
        TextBoxX10.Text = Format(CDec(Replace(TextBoxX10.Text, ",", "")), "###,###,###,###,###,###,###,###")
        Me.TextBoxX10.SelectionStart = Len(TextBoxX10.Text)

    End Sub

    Private Sub TextBoxX8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX8.TextChanged
        TextBoxX8.Text = Format(CDec(Replace(TextBoxX8.Text, ",", "")), "###,###,###,###,###,###,###,###")
        Me.TextBoxX8.SelectionStart = Len(TextBoxX8.Text)
    End Sub

End Class
