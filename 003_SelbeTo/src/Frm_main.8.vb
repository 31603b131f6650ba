' Menu click handlers on the main form, each opening another form as a modal dialog. Six of them
' open the same aggregate report form and first pick an entry in its ComboBox8 by index, so one
' dialog serves several report menu items. The selection must be set before ShowDialog, because
' ShowDialog blocks until the dialog closes.
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports Microsoft.Office.Interop.Excel
Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Eight 16-bit fields in the same order as the Win32 SYSTEMTIME structure; that order and
    ''' width must stay as they are if it is passed to native code.
    ''' </summary>
    Private Structure SYSTEMTIME
        Public wYear As Short
        Public wMonth As Short
        Public wDayOfWeek As Short
        Public wDay As Short
        Public wHour As Short
        Public wMinute As Short
        Public wSecond As Short
        Public wMilliseconds As Short
    End Structure

    ''' <summary>
    ''' ShowDialog keeps the main form blocked, and this handler waiting, until the dialog is
    ''' closed.
    ''' </summary>
    Private Sub انتخابسالمالیToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles انتخابسالمالیToolStripMenuItem1.Click
        Form_entakhab_salmali.ShowDialog()

    End Sub
    
    Private Sub لیستارسالهاToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles لیستارسالهاToolStripMenuItem1.Click
        Frm_EntakhabGozareshErsali.ShowDialog()
    End Sub

    Private Sub گزارشاتفرمتمالیچکادToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles گزارشاتفرمتمالیچکادToolStripMenuItem.Click
        Frm_RepT_Bodje.ShowDialog()
    End Sub

    Private Sub اصلاحیهومتممپیشنهادیومصوبکلیهدهیاریهاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles اصلاحیهومتممپیشنهادیومصوبکلیهدهیاریهاToolStripMenuItem.Click
        Frm_RepT_Eslahi.ShowDialog()
    End Sub

    Private Sub تفریغبودجهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تفریغبودجهToolStripMenuItem.Click
        Frm_RepT_Tafrig.ShowDialog()
    End Sub

    Private Sub بودجهیکدهیاریToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles بودجهیکدهیاریToolStripMenuItem.Click
        Frm_RepT_Deh.ShowDialog()
    End Sub

    ''' <summary>
    ''' ComboBox8 is first reset to index 0, then set to this item's index inside a Try. If the list
    ''' has too few items, setting the index throws, the exception is swallowed, and index 0 stays
    ''' selected. For example, with three items, index 4 would fail and the report opens on item 0.
    ''' </summary>
    Private Sub تفریقبودجهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تفریقبودجهToolStripMenuItem.Click
        Frm_GozareshTajmi.ComboBox8.SelectedIndex = 0
        Try : Frm_GozareshTajmi.ComboBox8.SelectedIndex = 1 : Catch ex As Exception : End Try
        Frm_GozareshTajmi.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same pattern as above; this menu item targets index 2.
    ''' </summary>
    Private Sub ترازToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ترازToolStripMenuItem.Click
        Frm_GozareshTajmi.ComboBox8.SelectedIndex = 0
        Try : Frm_GozareshTajmi.ComboBox8.SelectedIndex = 2 : Catch ex As Exception : End Try
        Frm_GozareshTajmi.ShowDialog()
    End Sub

    ''' <summary>
    ''' Targets index 3, falling back to 0 when out of range.
    ''' </summary>
    Private Sub اسنادToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles اسنادToolStripMenuItem.Click
        Frm_GozareshTajmi.ComboBox8.SelectedIndex = 0
        Try : Frm_GozareshTajmi.ComboBox8.SelectedIndex = 3 : Catch ex As Exception : End Try
        Frm_GozareshTajmi.ShowDialog()
    End Sub


    ''' <summary>
    ''' Targets index 4, falling back to 0 when out of range.
    ''' </summary>
    Private Sub بانکهاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles بانکهاToolStripMenuItem.Click
        Frm_GozareshTajmi.ComboBox8.SelectedIndex = 0
        Try : Frm_GozareshTajmi.ComboBox8.SelectedIndex = 4 : Catch ex As Exception : End Try
        Frm_GozareshTajmi.ShowDialog()
    End Sub

    ''' <summary>
    ''' Targets index 5, falling back to 0 when out of range.
    ''' </summary>
    Private Sub گزارشبودجهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles گزارشبودجهToolStripMenuItem.Click
        Frm_GozareshTajmi.ComboBox8.SelectedIndex = 0
        Try : Frm_GozareshTajmi.ComboBox8.SelectedIndex = 5 : Catch ex As Exception : End Try
        Frm_GozareshTajmi.ShowDialog()
    End Sub

    ''' <summary>
    ''' Targets index 6; a combo with six or fewer items keeps index 0.
    ''' </summary>
    Private Sub عملکردمالیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles عملکردمالیToolStripMenuItem.Click
        Frm_GozareshTajmi.ComboBox8.SelectedIndex = 0
        Try : Frm_GozareshTajmi.ComboBox8.SelectedIndex = 6 : Catch ex As Exception : End Try
        Frm_GozareshTajmi.ShowDialog()
    End Sub
End Class
