' Routes toolbar clicks, tab switches and the F6 key on a two-tab form to print_k, ne1 or ne12.
' The tab-dependent calls pick ne1 or ne12 from the selected tab. Tabs are told apart only by
' their Name strings "TabItem1" and "TabItem2", so a renamed tab matches no branch. Switching tabs
' both runs that tab's routine and moves focus to its entry box, TextBox1 or TextBox40.
Partial Public Class Form_gozaresh_factora
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print_k()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The two If blocks are independent rather than ElseIf, and a tab with any other name runs
        ' neither routine.
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            ne1()
        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            ne12()
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' One handler serves both tab items; it only sets focus and, unlike the SelectedTabChanged
    ''' handler, does not call ne1 or ne12.
    ''' </summary>
    Private Sub TabItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabItem2.Click, TabItem1.Click
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            TextBox1.Focus()
        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            TextBox40.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Shared by most input controls, the navigator and the tab control, so releasing F6 with focus
    ''' on any of them calls print_k; other keys are ignored.
    ''' </summary>
    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyUp, TextBox1.KeyUp, TextBox3.KeyUp, TextBox4.KeyUp, TextBox19.KeyUp, TextBox20.KeyUp, TextBox15.KeyUp, TextBox16.KeyUp, TextBox9.KeyUp, TextBox10.KeyUp, TextBox11.KeyUp, TextBox12.KeyUp, Button5.KeyUp, TextBox13.KeyUp, TextBox14.KeyUp, TextBox17.KeyUp, TextBox18.KeyUp, TextBox8.KeyUp, TextBox7.KeyUp, TextBox6.KeyUp, TextBox5.KeyUp, ComboBox3.KeyUp, TextBox21.KeyUp, TextBox22.KeyUp, TextBox23.KeyUp, TextBox24.KeyUp, TextBox25.KeyUp, TextBox26.KeyUp, TextBox27.KeyUp, TextBox28.KeyUp, TextBox29.KeyUp, TextBox30.KeyUp, TextBox31.KeyUp, TextBox32.KeyUp, TextBox33.KeyUp, TextBox34.KeyUp, TextBox35.KeyUp, TextBox36.KeyUp, TextBox37.KeyUp, TextBox38.KeyUp, TextBox39.KeyUp, TextBox40.KeyUp, ComboBox2.KeyUp, ComboBox1.KeyUp, RadioButton1.KeyUp, RadioButton2.KeyUp, CheckBox1.KeyUp, TextBox44.KeyUp, TextBox43.KeyUp, TextBox42.KeyUp, TextBox41.KeyUp, TextBox48.KeyUp, TextBox47.KeyUp, TextBox46.KeyUp, TextBox45.KeyUp, TabControl1.KeyUp, BindingNavigator1.KeyUp
        If e.KeyCode = Keys.F6 Then
            print_k()
        End If
    End Sub

    Private Sub TabControl1_SelectedTabChanged(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl1.SelectedTabChanged
        ' Fires on every tab change, so ne1 or ne12 runs again each time the user returns to a
        ' tab, before focus moves.
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            ne1()
            TextBox1.Focus()
        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            ne12()
            TextBox40.Focus()
        End If
    End Sub

End Class
