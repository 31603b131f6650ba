' Finds a voucher picked from this form's grid in Form_sanad_ha1a's grid and selects it there,
' comparing that grid's column 18 with this grid's column 0. A double-click or the Enter key does
' the search, and then both Form_search_sanad and this form close. Option Compare Text makes
' string comparisons here ignore case.
Option Compare Text

Public Class Form_yaft_sanad

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Dim i As Integer
        Try
            For i = 0 To My.Forms.Form_sanad_ha1a.DataGridView1.Rows.Count - 1
                ' The first matching row wins; if none matches, the voucher grid's current row
                ' stays where it was and is still selected below.
                If My.Forms.Form_sanad_ha1a.DataGridView1.Rows(i).Cells(18).Value = DataGridView1.CurrentRow.Cells(0).Value Then
                    My.Forms.Form_sanad_ha1a.DataGridView1.CurrentCell = My.Forms.Form_sanad_ha1a.DataGridView1.Rows(i).Cells(0)
                    Exit For
                End If
            Next
            My.Forms.Form_sanad_ha1a.DataGridView1.CurrentRow.Selected = True
            ' The search form closes too, so the user returns straight to the voucher list.
            My.Forms.Form_search_sanad.Close()
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Dim i As Integer
        Try
            ' Only Enter triggers the lookup; other keys keep the grid's normal behaviour.
            If e.KeyCode = Keys.Enter Then
                Try
                    For i = 0 To My.Forms.Form_sanad_ha1a.DataGridView1.Rows.Count - 1
                        ' Here column 18 of the voucher list is compared with this grid's column 0.
                        If My.Forms.Form_sanad_ha1a.DataGridView1.Rows(i).Cells(18).Value = DataGridView1.CurrentRow.Cells(0).Value Then
                            My.Forms.Form_sanad_ha1a.DataGridView1.CurrentCell = My.Forms.Form_sanad_ha1a.DataGridView1.Rows(i).Cells(0)
                            Exit For
                        End If
                    Next
                    My.Forms.Form_sanad_ha1a.DataGridView1.CurrentRow.Selected = True
                    My.Forms.Form_search_sanad.Close()
                    Me.Close()
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Form_yaft_sanad_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' When this form first appears, it calls the search form's db_show_k.
        My.Forms.Form_search_sanad.db_show_k()
    End Sub
End Class
