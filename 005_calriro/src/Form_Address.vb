' A data-entry form that moves keyboard focus through eight text boxes, t1 to t8, in a fixed
' order. Return or Down moves focus to the next box and Up moves it back. From t8, focus leaves
' the boxes for the close button on BindingNavigator4. When the form is first shown, focus starts
' at t1, and Escape closes the form.
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports CrystalDecisions.CrystalReports.Engine
Public Class Form_Address
    Private Sub CloseToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each tN KeyDown handler links its box to its neighbours in the chain. t1 has no Up branch
    ''' because it is first.
    ''' </summary>
    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles t1.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then t2.Focus()
    End Sub
    Private Sub t2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
         Handles t2.KeyDown
        If e.KeyCode = Keys.Up Then t1.Focus()
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then t3.Focus()
    End Sub
    Private Sub t3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
         Handles t3.KeyDown
        If e.KeyCode = Keys.Up Then t2.Focus()
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then t4.Focus()
    End Sub
    Private Sub t4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles t4.KeyDown
        If e.KeyCode = Keys.Up Then t3.Focus()
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then t5.Focus()
    End Sub
    Private Sub t5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
         Handles t5.KeyDown
        If e.KeyCode = Keys.Up Then t4.Focus()
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then t6.Focus()
    End Sub
    Private Sub t6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
         Handles t6.KeyDown
        If e.KeyCode = Keys.Up Then t5.Focus()
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then t7.Focus()
    End Sub
    Private Sub t7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles t7.KeyDown
        If e.KeyCode = Keys.Up Then t6.Focus()
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then t8.Focus()
    End Sub
 
    ''' <summary>
    ''' t8 is the last box, so Return or Down sends focus to the navigator's close button. Setting
    ''' e.Handled keeps t8 from also processing the key.
    ''' </summary>
    Private Sub t8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles t8.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            t7.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            e.Handled = True
            ' The navigator is made the active control first, so that selecting its close button
            ' puts keyboard focus there.
            Me.ActiveControl = BindingNavigator4
            Me.CloseToolStripButton.Select()
        End If
    End Sub
    ''' <summary>
    ''' Escape closes the form, the same as clicking the close button.
    ''' </summary>
    Private Sub Frm_EP_Address_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
     Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
    ''' <summary>
    ''' Shown runs after the form is first displayed, so focus starts at t1, the head of the chain.
    ''' </summary>
    Private Sub Frm_EP_Address_Shown(ByVal sender As Object, ByVal e As System.EventArgs) _
         Handles Me.Shown
        t1.Focus()
    End Sub
End Class
