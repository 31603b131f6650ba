' Clears this form's temporary report rows when the form closes and restores the shared selection
' state in set_data. Clicking ToolStripButton1 calls Close, which raises FormClosing. The closing
' handler first deletes rows from p_M_Mohasebe_Hogog_gozaresh that match id and set_data's current
' codes. It then puts back the codes and year held in the form's own code_a, code_sh, code_b,
' code_da, code_dy and DateSalentekhabi fields. The delete must run before the restore, because it
' filters on the codes that are still in set_data.
Imports DevComponents.DotNetBar

Partial Public Class G_Frm_M_gozaresh_Hogog3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The controls are declared WithEvents so that Handles clauses, such as the ones below for
    ''' ToolStripButton1 and the form, can attach to their events.
    ''' </summary>
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t4 As fensaro.TextboxX_fensaroAll
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonX2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX3 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX4 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX5 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents GroupPanel4 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents c1 As combobox_fensaro.combobox_fensaro
    Friend WithEvents LabelX18 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX17 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t5 As fensaro.TextboxX_fensaroAll
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents te2 As fensaro.TextboxX_fensaroAll
    Friend WithEvents te1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents t3 As fensaro.TextboxX_fensaroAll
    Friend WithEvents t7 As fensaro.TextboxX_fensaroAll
    Friend WithEvents t8 As fensaro.TextboxX_fensaroAll
    Friend WithEvents t6 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents c2 As combobox_fensaro.combobox_fensaro
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t2 As fensaro.TextboxX_fensaroAll
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ButtonX12 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents LDeh As DevComponents.DotNetBar.LabelX
    Friend WithEvents TDeh As fensaro.TextboxX_fensaroAll

    ''' <summary>
    ''' Close raises FormClosing, so closing from this button also runs the cleanup and restore
    ''' below.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub
    Private Sub G_Frm_M_gozaresh_Hogog1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Each value is put into the SQL text with its single quotes doubled, so a code such as
        ' a'b becomes 'a''b' and stays one string literal. The filter reads set_data before the
        ' next lines overwrite it, so only rows for the selection in use while the form was open
        ' are deleted.
        objDbfunctions.FunQry(" delete p_M_Mohasebe_Hogog_gozaresh  where  id='" & Replace(CStr(id), "'", "''") & "'     and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
        ' Puts back the codes held in the form's own fields, so whatever later reads set_data sees
        ' these values and not the ones set during the report.
        set_data.code_a = code_a
        set_data.code_sh = code_sh
        set_data.code_b = code_b
        set_data.code_da = code_da
        set_data.code_dy = code_dy
        ' Restores the selected year through setSalmali, after the five codes have been written
        ' back.
        set_data.setSalmali(DateSalentekhabi)
    End Sub
End Class
