' Maps keyboard shortcuts for the form. One KeyUp handler shared by the tab control, grids,
' buttons and text boxes sends F3 to filter_k and F6 to print_k. Escape is caught only on
' BindingNavigator1 and closes the form, so clicking either tab item moves focus back to the
' navigator to keep Escape working after a tab switch.
Partial Public Class Form_moro_daryaft_pardakhta
    Inherits System.Windows.Forms.Form

    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator

    Private Sub TabItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabItem1.Click, TabItem2.Click
        Me.ActiveControl = BindingNavigator1
    End Sub

    ''' <summary>
    ''' Both key checks run independently, and any other key is ignored here.
    ''' </summary>
    Private Sub TextBox25_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TabControl1.KeyUp, BindingNavigator1.KeyUp, Button16.KeyUp, Button19.KeyUp, Button17.KeyUp, Button20.KeyUp, Button18.KeyUp, TextBox21.KeyUp, TextBox18.KeyUp, TextBox15.KeyUp, TextBox13.KeyUp, DataGridView1.KeyUp, TextBox11.KeyUp, TextBox25.KeyUp, TextBox23.KeyUp, TextBox24.KeyUp, TextBox12.KeyUp, DataGridView2.KeyUp, TextBox1.KeyUp, TextBox5.KeyUp, TextBox6.KeyUp, TextBox9.KeyUp, TextBox10.KeyUp, TextBox7.KeyUp, Button11.KeyUp, TextBox14.KeyUp, TextBox16.KeyUp, TextBox8.KeyUp, TextBox19.KeyUp, TextBox20.KeyUp, TextBox17.KeyUp, Button22.KeyUp
        If e.KeyCode = Keys.F3 Then
            filter_k()
        End If
        If e.KeyCode = Keys.F6 Then
            print_k()
        End If
    End Sub

    Private Sub BindingNavigator1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles BindingNavigator1.KeyPress
        ' Character code 27 is Escape, and this KeyPress fires only while the navigator has focus.
        If Asc(e.KeyChar) = 27 Then
            Me.Close()
        End If
    End Sub

End Class
