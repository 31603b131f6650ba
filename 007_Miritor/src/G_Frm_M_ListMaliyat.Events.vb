''' <summary>Form events of the tax list that had no handler (shared/unhandled-events.md), as its sibling G_Frm_M_ListBime2.</summary>
Partial Public Class G_Frm_M_ListMaliyat

    ''' <summary>The codes go back to the shared set_data on close and the chosen fiscal year is reapplied, as Load copied them.</summary>
    Private Sub G_Frm_M_ListMaliyat_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        set_data.code_a = code_a
        set_data.code_sh = code_sh
        set_data.code_b = code_b
        set_data.code_da = code_da
        set_data.code_dy = code_dy
        set_data.setSalmali(DateSalentekhabi)
    End Sub

    Private Sub G_Frm_M_ListMaliyat_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CheckBox2.Checked = False
        Me.CheckBox1.Checked = False
        code_a = set_data.code_a
        code_sh = set_data.code_sh
        code_b = set_data.code_b
        code_da = set_data.code_da
        code_dy = set_data.code_dy
        Me.TDeh.Clear()
        Me.TDeh.Text = Frm_Main_payroll.ToolStripTextBox4.Text
        Me.Combobox_fensaro1.SelectedIndex = 0
        ' The all-villages run is offered only when NoeMali is 3 (ToolStripButton3 asks the same).
        Me.ChAll.Visible = (set_narmafzar.NoeMali = 3)
        Me.Combobox_fensaro1.Visible = (set_narmafzar.NoeMali = 3)
        Me.LabelX2.Visible = (set_narmafzar.NoeMali = 3)
        Me.ChAll.Checked = False
    End Sub

    ''' <summary>The year and month of today's date, then the year box takes the focus.</summary>
    Private Sub G_Frm_M_ListMaliyat_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.t1.Text = Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)
        Me.c1.SelectedIndex = Val(Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)) - 1
        Me.t1.Focus()
    End Sub
End Class
