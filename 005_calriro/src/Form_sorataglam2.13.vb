' Handles a form's toolbar button that prints all the forms by calling each menu handler in turn
' after a Yes/No prompt, and a checkbox whose state is written to the database. The shared field
' noechap is 1 only while that batch of handler calls runs.
Imports Fensaro.ClsFunction
Imports Fensaro.ClsFunction.UserInfo
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_sorataglam2
    Inherits System.Windows.Forms.Form

    Friend WithEvents CheckBoxX2 As DevComponents.DotNetBar.Controls.CheckBoxX

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        ' noechap is cleared first, so a No answer leaves it at 0.
        noechap = 0
        Dim str As String

        str = "آیا می خواهید همه فرمها چاپ شوند "
        If (Pmsgbox.ShowMessage(1, str, "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No) Then

            Exit Sub
        Else
            ' The flag is raised before the calls, so each handler below runs in this fixed order
            ' while noechap is 1. Each gets Nothing for sender and e.
            noechap = 1

            ToolStripMenuItem3_Click(Nothing, Nothing)
            ToolStripMenuItem4_Click_1(Nothing, Nothing)
            ToolStripMenuItem5_Click(Nothing, Nothing)
            فرمخروجكالاياجنسازانبارToolStripMenuItem_Click(Nothing, Nothing)
            برگدرخواستازانبارToolStripMenuItem_Click(Nothing, Nothing)
            صورتمجلسToolStripMenuItem_Click(Nothing, Nothing)
            استعلامبهاءToolStripMenuItem_Click(Nothing, Nothing)
            فرمتنخواهToolStripMenuItem_Click(Nothing, Nothing)
            گـواهيانجامكـارToolStripMenuItem_Click(Nothing, Nothing)
            گواهیکارگریToolStripMenuItem_Click(Nothing, Nothing)
            صورتجلسهمصرفToolStripMenuItem_Click(Nothing, Nothing)
            ' Setting the flag back to 0 means later single clicks on a menu item run with it off.
            noechap = 0
        End If
    End Sub
    Private Sub TextBoxX4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged

    End Sub
    Private Sub CheckBoxX2_CheckValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxX2.CheckValueChanged
        ' Checked maps to 1 and unchecked to 0, so checking the box sends "update samat set
        ' copysharhsorat=1".
        Dim sql As String = "0"
        If CheckBoxX2.Checked = True Then
            sql = "1"
        End If
        ' The statement has no WHERE clause, so it sets copysharhsorat on every row of samat.
        objDbfunctions.FunQry("update  samat set copysharhsorat=" & sql & " ", ClsFunction.DataType.DataTable)

    End Sub

    Private Sub CheckBoxX2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxX2.TextChanged

    End Sub
End Class
