' Event handlers for this grid form's toolbar and keys. Printing runs print() from the toolbar
' button or from F6. Help opens a local page chosen by which of five other forms is visible.
' Export sends the grid's rows to Excel.
Imports System.Data.OleDb
Imports System.Data.Sql
Imports Microsoft.Office.Interop.Excel
Partial Public Class Form_Show_Taraz2
    Inherits System.Windows.Forms.Form

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub

    ''' <summary>
    ''' One handler serves the grid, ButtonX1 and the navigator, so F6 prints whichever of them has
    ''' focus.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp, ButtonX1.KeyUp, BindingNavigator1.KeyUp
        If e.KeyCode = Keys.F6 Then
            print()
        End If
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        ' Each visibility check is independent, so two visible forms open two pages. Paths join
        ' set_data.buffer with a fixed relative path. Any exception from Process.Start, such as a
        ' missing file, is swallowed, so help fails silently.
        If Form_Taraze_Kol.Visible = True Then
            Try
                Process.Start(set_data.buffer & "\helpSh\Help_Shahrdari_files\Page591.htm")
            Catch ex As Exception
            End Try
        End If
        If Form_Taraze_Moein.Visible = True Then
            Try
                Process.Start(set_data.buffer & "\helpSh\Help_Shahrdari_files\Page594.htm")
            Catch ex As Exception
            End Try
        End If
        If Form_Taraze_Tafzili.Visible = True Then
            Try
                Process.Start(set_data.buffer & "\helpSh\Help_Shahrdari_files\Page2777.htm")
            Catch ex As Exception
            End Try
        End If
        If Form_Taraze_Vabaste11.Visible = True Then
            Try
                Process.Start(set_data.buffer & "\helpSh\Help_Shahrdari_files\Page2780.htm")
            Catch ex As Exception
            End Try
        End If
        If Form_Taraze_Vabaste_Hesab.Visible = True Then
            Try
                Process.Start(set_data.buffer & "\helpSh\Help_Shahrdari_files\Page2783.htm")
            Catch ex As Exception
            End Try
        End If


    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        ' Export runs only when the grid has at least one row; an empty grid does nothing.
        If DataGridView1.Rows.Count > 0 Then
            ClsFunction.ExportToExcelKoli(DataGridView1, "")


        End If


    End Sub

End Class
