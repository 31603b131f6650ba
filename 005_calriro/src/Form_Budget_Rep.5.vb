Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Imports System
Imports System.Drawing.Printing

Partial Public Class Form_Budget_Rep
    Inherits System.Windows.Forms.Form

    Private Sub print()
        'ايجاد و ثبت اسناد در صورت ايجاد
        Dim table_tmp As New DataTable
        ' sabt_m <> 1 picks vouchers of this fiscal year and unit that are not yet registered.
        table_tmp = objDbfunctions.FunQry("select * from sanad1 where salmali=" & Trim(id_salmali) & " and sabt_m <> 1 and code_a='" & SqlText(code_a) & "' " & " and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'", ClsFunction.DataType.DataTable)
        If table_tmp.Rows.Count > 0 Then
            ' Any answer other than Yes prints straight away. Yes opens the voucher registration
            ' dialog instead, and nothing is printed afterwards, so the user must press print
            ' again.
            If Pmsgbox.ShowMessage(1, "برخي اسناد ثبت نشده است ، آيا مي خواهيد ثبت شوند؟", "پيغام", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then
                print_asli()
            Else
                My.Forms.Form_sabt_asnad_koli.ShowDialog()
            End If
        Else
            print_asli()
        End If
    End Sub
    Private Function SqlText(ByVal value As Object) As String
        ' Doubles single quotes so the value stays inside its SQL string literal, e.g. O'Neil
        ' becomes O''Neil. Nothing becomes an empty string.
        Return Convert.ToString(value).Replace("'", "''")
    End Function
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        noe_print = "n"
        print()

    End Sub

    Private Sub PrintToolStripButton_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        noe_print = "m"
        print()

    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            ' If the help page cannot be opened, the exception is ignored and nothing is shown.
            System.Diagnostics.Process.Start(buffer & "" & My.Forms.Form_Main_mali_a1.Helpe_Name & "help_Dehyari_files\Page3779.htm")
        Catch ex As Exception


        End Try
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripButton3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        noe_print = "mAll"
        print()

    End Sub

End Class
