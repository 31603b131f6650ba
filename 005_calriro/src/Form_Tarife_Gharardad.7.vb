' Handles the clearing, deletion and printing actions for the form's contract statement records.
' ne1 prepares a new entry: it puts the result of max_code1 in TextBoxX20, then clears and enables
' the sixteen inputs. del1 and print pick out records with the same scope: the fiscal year id and
' the five code values held in set_data, plus the id in TextBoxX19. Deletion also matches the row
' number in TextBoxX20. Option Compare Text makes the = comparisons below case-insensitive, so a
' tab named "tabitem4" would still match "TabItem4".
Option Compare Text
Imports System.Data.SqlClient
Imports System.Math
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class Form_Tarife_Gharardad
    Inherits System.Windows.Forms.Form

#Region "new1"
    ''' <summary>
    ''' Resets the form for a new entry. TextBoxX20 gets its next value from max_code1 before the
    ''' other inputs are cleared. Setting sabt_mode to False marks the form as no longer being in
    ''' its earlier save state.
    ''' </summary>
    Public Sub ne1()
        TextBoxX20.Text = max_code1()
        TextboxX101.Clear()
        TextboxX102.Clear()
        TextboxX103.Clear()
        TextboxX104.Clear()
        TextboxX105.Clear()
        TextboxX106.Clear()
        TextboxX107.Clear()
        TextboxX108.Clear()
        TextboxX109.Clear()
        TextboxX110.Clear()
        TextboxX111.Clear()
        TextboxX112.Clear()
        TextboxX113.Clear()
        TextboxX114.Clear()
        TextboxX115.Clear()
        TextboxX116.Clear()
        TextboxX101.Enabled = True
        TextboxX102.Enabled = True
        TextboxX103.Enabled = True
        TextboxX104.Enabled = True
        TextboxX105.Enabled = True
        TextboxX106.Enabled = True
        TextboxX107.Enabled = True
        TextboxX108.Enabled = True
        TextboxX109.Enabled = True
        TextboxX110.Enabled = True
        TextboxX111.Enabled = True
        TextboxX112.Enabled = True
        TextboxX113.Enabled = True
        TextboxX114.Enabled = True
        TextboxX115.Enabled = True
        TextboxX116.Enabled = True
        TextboxX101.Focus()
        sabt_mode = False
    End Sub
#End Region
#Region "del1"
    Private Sub del1()
        ' Trim means an input of only spaces also counts as empty, so no query runs.
        If Trim(TextboxX101.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا صورت وضعیت مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, vbOKOnly)
            TextboxX101.Focus()
            Exit Sub
        End If
        Dim dt As New DataTable
        ' Val turns non-numeric text into a number. For example, "12a" gives 12 and an empty box
        ' gives 0, so an empty id looks for rows with id 0.
        dt = objDbfunctions.FunQry(" select * from Gharadad_sorat where salmali=" & set_data.id_salmali.ToString & "  and id =" & Val(TextBoxX19.Text) _
            & "  and r =" & Val(TextBoxX20.Text) & " and code_a='" & set_data.code_a + "'  and code_sh='" & set_data.code_sh + "' and code_b='" & set_data.code_b + "' and code_da='" & set_data.code_da + "' and code_dy='" & set_data.code_dy + "'", ClsFunction.DataType.DataTable)
        ' Deletion is offered only when at least one row matches. If none does, the method exits
        ' and the form is left as it is.
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "صورت وضعیت مورد نظر موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, vbOKOnly)
            Exit Sub
        Else
            If Pmsgbox.ShowMessage(1, "آیا می خواهید صورت وضعیت فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, vbOKOnly) = Windows.Forms.DialogResult.Yes Then
                ' The delete uses the same filter as the lookup above, so it removes every row the
                ' lookup found.
                objDbfunctions.FunQry(" delete  from Gharadad_sorat where salmali=" & set_data.id_salmali.ToString & " and id =" & Val(TextBoxX19.Text) & "  and r =" & Val(TextBoxX20.Text) & "  and code_a='" & set_data.code_a + "'  and code_sh='" & set_data.code_sh + "' and code_b='" & set_data.code_b + "' and code_da='" & set_data.code_da + "' and code_dy='" & set_data.code_dy + "'", ClsFunction.DataType.DataTable)
            End If
            ' ne and db_show1 run whether or not the user confirmed, so the form is reset and the
            ' list reloaded even when nothing was deleted.
            ne()
            db_show1()
        End If
    End Sub
#End Region
#Region "print"
    Private Sub PrintToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        ' The TabItem2 branch does nothing, so the button has an effect only on TabItem4.
        If TabControl1.SelectedTab.Name = "TabItem2" Then

        ElseIf TabControl1.SelectedTab.Name = "TabItem4" Then
            print()
        End If
    End Sub
    Private Sub print()
        If TabControl1.SelectedTab.Name = "TabItem4" Then
            Dim Report As New g
            rep_set.seting(Report)
            Report.SetParameterValue("tarikh", set_data.date_roze)
            Report.SetParameterValue("name_sh", set_data.name_shercat)
            ' This filter has no row-number condition, so the report covers every row with this id
            ' in the current scope.
            Report.RecordSelectionFormula = " {garardad.salmali}=" & set_data.id_salmali & " and {garardad.id}=" & Val(TextBoxX19.Text) & " and{garardad.code_a}='" + set_data.code_a + "' and {garardad.code_sh}='" + set_data.code_sh + "' and {garardad.code_b}='" + set_data.code_b + "' and {garardad.code_da}='" + set_data.code_da + "' and {garardad.code_dy}='" + set_data.code_dy + "'"
            Form_gozaresh.CrystalReportViewer1.ReportSource = Report
            ' ShowDialog blocks until the viewer is closed. Only then is the report detached from
            ' the viewer, closed and disposed.
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            Report.Close()
            Report.Dispose()

        End If

    End Sub
#End Region

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown

    End Sub

    Private Sub GridEX1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridEX1.KeyDown

    End Sub
End Class
