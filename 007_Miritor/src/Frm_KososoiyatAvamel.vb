' Resets a Janus GridEX-based entry form each time it is shown and stops it from closing while an
' entry is pending. The Shown handler clears the grid's data source and the input boxes, and
' defaults the year and month fields to the current Shamsi date built from dRemoteDate. It then
' turns grid editing on, disables saving, clears every filter-row cell and locks three columns
' against editing. te1.Enabled acts as shared state: Shown sets it True, and FormClosing refuses
' to close while it is False.
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Partial Public Class Frm_KososoiyatAvamel
    Inherits System.Windows.Forms.Form

    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents te2 As fensaro.TextboxX_fensaroAll
    Friend WithEvents te1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents c1 As combobox_fensaro.combobox_fensaro
    Friend WithEvents LabelX18 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX17 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Combobox_chekad1 As combobox_chekad.combobox_chekad
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents تعریفکارکردToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تعریفToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تعریفکسوراتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تعریفتعهداتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents EditToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tn As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DataGridView1 As Janus.Windows.GridEX.GridEX
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents حذفخصوصیاتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Private Sub Frm_ItemMahmol_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            ' Detaching the data source first means the grid is empty on each show until another
            ' handler binds it. Any exception here is swallowed so that the rest of the reset
            ' still runs.
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
        End Try

        te1.Clear()
        te2.Clear()

        ' MiladiToShamsi.tabdil returns the converted date as a string, and the first four
        ' characters are taken as the year. For a result such as "1402/07/15", t1 gets "1402".
        t1.Text = Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)

        ' Characters 6–7 hold the month, and one is subtracted to get a zero-based index. For
        ' "1402/07/15", Mid gives "07", Val gives 7 and the index is 6. A month digit in another
        ' position would select the wrong entry.
        c1.SelectedIndex = CInt(Val(Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)) - 1)

        Combobox_fensaro1.SelectedIndex = 0

        te1.Focus()
        tn.Clear()
        ' Together with the next four lines, this puts the form into its starting state: the grid
        ' can be edited, save is off, edit is on, and te1 is enabled so that FormClosing will
        ' allow the form to close.
        DataGridView1.RootTable.AllowEdit = InheritableBoolean.True
        SaveToolStripButton.Enabled = False
        EditToolStripButton.Enabled = True
        te1.Enabled = True
        Combobox_fensaro1.Enabled = True

        ' Clearing FilterCondition removes the root table's filter. The filter-row cells below are
        ' then emptied one by one, with "" for some columns and Nothing for others.
        DataGridView1.RootTable.FilterCondition = Nothing
        Try
            ' These resets share one Try block. If any cell index is out of range, the cells after
            ' it keep their old filter values and no error is shown.
            DataGridView1.FilterRow.Cells(0).Value = ""
            DataGridView1.FilterRow.Cells(1).Value = ""
            DataGridView1.FilterRow.Cells(2).Value = ""
            DataGridView1.FilterRow.Cells(3).Value = ""
            DataGridView1.FilterRow.Cells(4).Value = ""
            DataGridView1.FilterRow.Cells(5).Value = ""
            DataGridView1.FilterRow.Cells(6).Value = ""
            DataGridView1.FilterRow.Cells(8).Value = ""

            DataGridView1.FilterRow.Cells(9).Value = Nothing
            DataGridView1.FilterRow.Cells(10).Value = Nothing
            DataGridView1.FilterRow.Cells(11).Value = Nothing
            DataGridView1.FilterRow.Cells(12).Value = Nothing
            DataGridView1.FilterRow.Cells(13).Value = Nothing
            DataGridView1.FilterRow.Cells(14).Value = Nothing
            DataGridView1.FilterRow.Cells(7).Value = Nothing
            DataGridView1.FilterRow.Cells(15).Value = Nothing
            DataGridView1.FilterRow.Cells(16).Value = ""
        Catch ex As Exception
        End Try


        ' Columns 0, 1 and 16 stay read-only even though the previous steps enabled editing for
        ' the whole table.
        DataGridView1.RootTable.Columns(0).EditType = EditType.NoEdit
        DataGridView1.RootTable.Columns(1).EditType = EditType.NoEdit
        DataGridView1.RootTable.Columns(16).EditType = EditType.NoEdit

    End Sub

    Private Sub Frm_ItemMahmol_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A disabled te1 marks an entry that has not been saved, so closing is cancelled and an
        ' error message box is shown instead.
        If te1.Enabled = False Then
            e.Cancel = True
            Pmsgbox.ShowMessage(1, "فرم فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

End Class
