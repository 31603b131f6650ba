' Collects the rows ticked in DataGridView1's column 2 into two comma-separated lists of quoted
' strings, asks the user to confirm, then shows SplashScreen1 modally with noe set to 7 and calls
' db_show. The lists go into code_dy and code_dyE, which are not declared here, so they must be
' filled before the splash dialog opens. CheckBox1 ticks or clears every row at once through Hame.
Option Compare Text

Partial Public Class Form_TaviezDeh
    Inherits System.Windows.Forms.Form

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        If DataGridView1.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "دهیاری مورد نظر انتخاب نشده است", "خطا", MessageBoxButtons.OK, _
            MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Commits a pending checkbox edit so the loop below reads the current value; any
            ' failure here is ignored.
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        ' jam becomes 1 once any row is ticked; if it stays 0, the warning below stops the click.
        Dim jam As Integer = 0

        ' Both lists are cleared on each click, so an earlier selection never carries over.
        code_dy = ""
        code_dyE = ""
        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            Try
                ' If a row's cell cannot be compared with True, the empty Catch skips that row.
                If DataGridView1.Rows(i).Cells(2).Value = True Then
                    jam = 1

                    If code_dy = "" Then
                        ' For example, ticked rows with column 0 values 101 and 205 give " '101'
                        ' , '205' ".
                        code_dy = " '" & Trim(DataGridView1.Rows(i).Cells(0).Value.ToString) & "' "
                    Else
                        code_dy = code_dy & " , '" & Trim(DataGridView1.Rows(i).Cells(0).Value.ToString) & "' "
                    End If

                    If code_dyE = "" Then
                        ' Each entry joins the trimmed cells 3, 4, 5, 6 and 0 with "/", such as
                        ' 'a/b/c/d/101'.
                        code_dyE = " '" & Trim(DataGridView1.Rows(i).Cells(3).Value.ToString) & "/" & Trim(DataGridView1.Rows(i).Cells(4).Value.ToString) & "/" & Trim(DataGridView1.Rows(i).Cells(5).Value.ToString) & "/" & Trim(DataGridView1.Rows(i).Cells(6).Value.ToString) & "/" & Trim(DataGridView1.Rows(i).Cells(0).Value.ToString) & "' "
                    Else
                        code_dyE = code_dyE & " , '" & Trim(DataGridView1.Rows(i).Cells(3).Value.ToString) & "/" & Trim(DataGridView1.Rows(i).Cells(4).Value.ToString) & "/" & Trim(DataGridView1.Rows(i).Cells(5).Value.ToString) & "/" & Trim(DataGridView1.Rows(i).Cells(6).Value.ToString) & "/" & Trim(DataGridView1.Rows(i).Cells(0).Value.ToString) & "' "
                    End If

                End If
            Catch ex As Exception
            End Try
        Next

        If jam = 0 Then
            Pmsgbox.ShowMessage(1, "دهیاری مورد نظر انتخاب نشده است", "خطا", MessageBoxButtons.OK, _
              MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید دهیاری های انتخابی تعویض شوند ؟", "پیغام ", MessageBoxButtons.YesNo, _
      MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' noe is set before ShowDialog; because the dialog is modal, db_show runs only after it
        ' closes.
        SplashScreen1.noe = 7
        SplashScreen1.ShowDialog()
        Call db_show()
    End Sub


    Private Sub Hame()
        If DataGridView1.Rows.Count < 1 Then Exit Sub
        Try
            ' The first row's state decides the toggle: ticked clears all rows, anything else
            ' ticks them all.
            If DataGridView1.Rows(0).Cells(2).Value = True Then
                For i As Integer = 0 To DataGridView1.Rows.Count - 1
                    DataGridView1.Rows(i).Cells(2).Value = False
                Next

            Else
                For i As Integer = 0 To DataGridView1.Rows.Count - 1
                    DataGridView1.Rows(i).Cells(2).Value = True
                Next

            End If

        Catch ex As Exception
            ' If the first row's value cannot be compared, every row is ticked.
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                DataGridView1.Rows(i).Cells(2).Value = True
            Next
        End Try

    End Sub

    Private Sub CheckBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.Click
        Call Hame()
    End Sub

    ''' <summary>
    ''' Escape toggles the rows too, the same as a click.
    ''' </summary>
    Private Sub CheckBox1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox1.KeyUp
        If e.KeyCode = Keys.Escape Then
            Call Hame()
        End If
    End Sub
End Class
