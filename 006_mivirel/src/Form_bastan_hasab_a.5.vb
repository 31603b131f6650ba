' Maps F4, F8 and F6 to three form actions from the form and its listed controls, and moves
' keyboard focus to each tab's grid when that tab is clicked.
Partial Public Class Form_bastan_hasab_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on key release, and each KeyCode matches at most one branch, so one key press triggers
    ''' at most one action.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp, Me.KeyUp, BindingNavigator1.KeyUp, ButtonX1.KeyUp, ButtonX3.KeyUp, sum_bas1.KeyUp, sum_bad1.KeyUp, sum_bas2.KeyUp, sum_bad2.KeyUp, TextBox1.KeyUp, TextBox2.KeyUp, TextBox3.KeyUp, TextBox4.KeyUp, TextBox5.KeyUp, TextBox6.KeyUp, TextBox7.KeyUp, TextBox8.KeyUp, TextBox9.KeyUp, TextBox10.KeyUp, TextBox11.KeyUp, TextBox13.KeyUp, TextBox12.KeyUp, TabControl1.KeyUp, Button11.KeyUp, DataGridView2.KeyUp
        If e.KeyCode = Keys.F4 Then
            sabt_k()
        End If
        If e.KeyCode = Keys.F8 Then
            b_sabt_k()
        End If
        If e.KeyCode = Keys.F6 Then
            print_k()
        End If
    End Sub

    Private Sub TabItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabItem1.Click
        ' Sets focus so typing and these shortcuts go straight to this tab's grid.
        Me.ActiveControl = DataGridView1
    End Sub

    Private Sub TabItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabItem2.Click
        Me.ActiveControl = DataGridView2
    End Sub

End Class
