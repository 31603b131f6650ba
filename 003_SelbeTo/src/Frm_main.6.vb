' Menu and button handlers on the main form open other forms as modal dialogs, close the main
' form, or start Copy on a separate thread. State set on a dialog before ShowDialog, like the
' combo index, is seen when it opens.
Imports System.Threading
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports System.Runtime.InteropServices.Marshal

Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form



    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ' ShowDialog blocks until the user form closes, and the Dispose after it makes the next
        ' open start from a new instance.
        Frm_K_User.ShowDialog()
        Frm_K_User.Dispose()
    End Sub

    Private Sub ToolStripMenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripMenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem16.Click
        Me.Close()
    End Sub

    Private Sub ToolStripMenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem15.Click
        Frm_darbare.ShowDialog()
    End Sub
    Private Sub گزارشاتتجمیعیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles گزارشاتتجمیعیToolStripMenuItem.Click
        ' Setting index 0 throws when the combo has no items; the empty catch lets the report
        ' dialog open anyway.
        Try
            Frm_GozareshTajmi.ComboBox8.SelectedIndex = 0
        Catch ex As Exception
        End Try

        Frm_GozareshTajmi.ShowDialog()

    End Sub
    Private Sub انتخابسالمالیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form_entakhab_salmali.ShowDialog()

    End Sub
    Private Sub لیستارسالهاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Frm_EntakhabGozareshErsali.ShowDialog()
    End Sub
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Copy runs off the UI thread, so this click returns at once without waiting for it.
        Dim thCopy As New Threading.Thread(AddressOf Copy)
        thCopy.Start()
    End Sub

End Class
