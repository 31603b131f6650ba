' Before printing a budget report, the print buttons check for vouchers in sanad1 that are not yet
' registered. print and print1 run the same query, matching the current fiscal year (id_salmali)
' and the five code fields and keeping rows whose sabt_m is not 1. If any row matches, the user
' may open the bulk registration form instead of printing. Otherwise print calls print_aslia and
' print1 calls print_asli1. Each toolbar handler sets noe_print to "n" or "m" before calling these
' routines.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data
Partial Public Class Form_Budget_Tafrig
    Inherits System.Windows.Forms.Form

    Private Sub print()
        Dim dt8 As New DataTable
        ' Single quotes in each code value are doubled so the value stays inside its SQL string
        ' literal, while id_salmali is only trimmed and inserted unquoted.
        dt8 = objDbfunctions.FunQry("select * from sanad1 where salmali=" & Trim(id_salmali) & " and sabt_m <> 1 and code_a='" & Replace(code_a, "'", "''") & "'  and " & _
                  "code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
        If dt8.Rows.Count > 0 Then
            ' Answering No still prints the report, leaving the unregistered vouchers as they are.
            If ShowMessage(1, "برخی اسناد ثبت نشده است ، آیا می خواهید ثبت شوند؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                ' Once the registration dialog closes, no report is printed, so the user must
                ' press print again.
                Form_sabt_asnad_koli.ShowDialog()
            Else
                print_aslia()
            End If
        Else
            print_aslia()
        End If
    End Sub
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        noe_print = "n"
        print()
    End Sub
    Private Sub PrintToolStripButton_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        noe_print = "m"
        print()
    End Sub
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Sets the date box to date_roze, selects the first item in both combo boxes and focuses
        ' c11.
        t11.Text = date_roze : c11.SelectedIndex = 0 : c21.SelectedIndex = 0 : c11.Focus()
    End Sub
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        ' Any error from opening the help page is caught and ignored.
        Try
            Process.Start(buffer & "" & Form_Main_mali_a1.Helpe_Name & "help_Dehyari_files\" & "Page3477.htm")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        noe_print = "n"
        print1()
    End Sub
    ''' <summary>
    ''' Runs the same unregistered-voucher check as print but prints through print_asli1.
    ''' </summary>
    Private Sub print1()
        Dim dt8 As New DataTable
        dt8 = objDbfunctions.FunQry("select * from sanad1 where salmali=" & Trim(id_salmali) & " and sabt_m <> 1 and code_a='" & Replace(code_a, "'", "''") & "'  and " & _
                  "code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
        If dt8.Rows.Count > 0 Then
            If ShowMessage(1, "برخی اسناد ثبت نشده است ، آیا می خواهید ثبت شوند؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                Form_sabt_asnad_koli.ShowDialog()
            Else
                print_asli1()
            End If
        Else
            print_asli1()
        End If
    End Sub
End Class
