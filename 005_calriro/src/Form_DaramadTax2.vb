' Gives the form's controls their behaviour. Entering any of six fensaro text boxes sends focus to
' the binding navigator, so the boxes cannot hold focus. A toolbar button calls print().
' CheckBoxX2 writes its checked state to the samat table. ComboBox19 shows ShGarardad and its
' label only for one selection.
Option Strict Off
Imports System.Data.SqlClient
Imports System.Security
Imports System.Security.Cryptography
Imports miritor.mainMenu
Imports Microsoft.Office.Interop
Imports mivirel.Form_mojodi
Imports mivirel.mainmenu
Partial Public Class Form_DaramadTax
    Inherits System.Windows.Forms.Form

    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents CheckBoxX2 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX18 As DevComponents.DotNetBar.LabelX

    ''' <summary>
    ''' Focus moves away on entry, whether by click or by Tab, so these boxes never keep the cursor.
    ''' </summary>
    Private Sub TextboxX_fensaro6_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_fensaro6.Enter, TextboxX_fensaro5.Enter, TextboxX_fensaro4.Enter, TextboxX_fensaro3.Enter, TextboxX_fensaro2.Enter, TextboxX_fensaro1.Enter
        Me.ActiveControl = BindingNavigator1
    End Sub

    Private Sub DataGridView1_Invalidated(ByVal sender As System.Object, ByVal e As System.Windows.Forms.InvalidateEventArgs) Handles DataGridView1.Invalidated

    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        print()
    End Sub


    Private Sub TextBoxX4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged

    End Sub

    Private Sub CheckBoxX2_CheckValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxX2.CheckValueChanged
        Dim chk As String = "0"
        If CheckBoxX2.Checked = True Then chk = "1"
        ' The update has no WHERE clause, so every samat row gets the same copysharhsorat value.
        ' That value is only ever "0" or "1".
        objDbfunctions.FunQry("update  samat set copysharhsorat=" & chk & " ", ClsFunction.DataType.DataTable)

    End Sub

    Private Sub CheckBoxX2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxX2.TextChanged

    End Sub

    Private Sub ComboBox19_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox19.SelectedIndexChanged
        ' Index 2 is the third item. Any other index, including -1 for no selection, also clears
        ' ShGarardad so no stale text remains.
        If ComboBox19.SelectedIndex <> 2 Then ShGarardad.Clear() : ShGarardad.Visible = False : LabelX18.Visible = False Else ShGarardad.Visible = True : LabelX18.Visible = True

    End Sub

    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click


    End Sub

End Class
