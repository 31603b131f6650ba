' Handles toolbar, key and combo-box events for a budget form. One print button first looks in
' sanad1 for unposted documents that match the current account codes, and offers to post them
' before printing. Another button prints in a different mode. ComboBox1 fills three fields with a
' divisor, a multiplier and a unit caption.
Imports Pmsgbox

Partial Public Class Form_Budget_Tafrig
    Inherits System.Windows.Forms.Form

    Dim TagsimArgamTafrig As Integer
    Dim ZarbArgamTafrig As Integer
    Dim ArgaBeTafrig As String


 
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        noe_print = "n"

        Dim table_naprdakht As New DataTable
        ' Selects current-year sanad1 rows that have sabt_m not equal to 1 and match all five
        ' codes. Quotes in the codes are doubled so they stay inside the SQL literals. id_salmali
        ' is trimmed but not quoted.
        table_naprdakht = objDbfunctions.FunQry("select * from sanad1 where salmali=" & Trim(id_salmali) & " and sabt_m <> 1 and code_a='" & Replace(code_a, "'", "''") & "' " & " and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "'" & " and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
        If table_naprdakht.Rows.Count > 0 Then

            Dim d As DialogResult = ShowMessage(1, "برخی اسناد ثبت نشده است ، آیا می خواهید ثبت شوند؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            ' On Yes, only the posting dialog opens and print_aslia is not called.
            If d = Windows.Forms.DialogResult.Yes Then
                Form_sabt_asnad_koli.ShowDialog()
            Else
                print_aslia()
            End If

        Else

            print_aslia()

        End If

    End Sub

    Private Sub c11_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c11.SelectedIndexChanged

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click

        noe_print = "mAll"

        print()


    End Sub
    Private Sub t1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown

        If e.KeyCode = Keys.Up Then
            e.Handled = True
            c31.Focus()
        End If

        If e.KeyCode = Keys.F1 Then

            Form_entakhab_hasabProge99.ShowDialog()
            ' Disposing after ShowDialog makes the next F1 press use a fresh instance of the
            ' default form.
            Form_entakhab_hasabProge99.Dispose()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then


            ' The BindingNavigator1 control must be active before ToolStripButton9 can take the
            ' selection.
            Me.ActiveControl = BindingNavigator1


            ToolStripButton9.Select()
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

        ' Index 0 divides by TagsimArgam and uses the ArgaBe caption. Any other index multiplies
        ' by TagsimArgam instead and labels amounts in rials. For example, with TagsimArgam 1000,
        ' index 0 gives divisor 1000 and multiplier 1.
        If ComboBox1.SelectedIndex = 0 Then
            TagsimArgamTafrig = TagsimArgam
            ZarbArgamTafrig = 1
            ArgaBeTafrig = ArgaBe
        Else
            TagsimArgamTafrig = 1
            ZarbArgamTafrig = TagsimArgam
            ArgaBeTafrig = "(ارقام به ریال)"
        End If

    End Sub
End Class
