' Holds the form's integer code fields, its designer controls, a toolbar handler that closes the
' form, and a reset routine that returns the fields and inputs to a starting state. Reset sets the
' code fields to zero, empties the t9–t12 boxes, and writes the t1–t2 date range for the year in
' set_data.salmali. It then moves focus to t9. The code fields are public, so other classes can
' read or set them between resets.
Imports Fensaro
Partial Public Class Form_Kh_DaryaftListA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public code fields that reset sets back to 0, so 0 is the value each holds after a reset.
    ''' </summary>
    Public code_g_daramad As Integer
    Public code_k_daramad As Integer
    Public code_m_daramad As Integer
    Public code_t_daramad As Integer
    Public code_t2_daramad As Integer
    Public code_gv_daramad As Integer
    Public code_zv_daramad As Integer

    ''' <summary>
    ''' Controls that the designer part creates. WithEvents lets handlers in this class, such as
    ''' ToolStripButton1_Click, attach through Handles clauses.
    ''' </summary>
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents GridEX1 As Janus.Windows.GridEX.GridEX
    Friend WithEvents t10 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX14 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t9 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t12 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t11 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents t2 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t1 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents چاپمستقیمباسربرکToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents چاپمستقیمبدونسربرگToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextboxX_fensaro1 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents چاپقراردادباجریمهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents چاپقراردادبدونجریمهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelX28 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextboxX_fensaro2 As fensaroTexbox.TextboxX_fensaro
    ' The name filter the designer makes as TextboxX_fensaro1 (as on Form_Kh_DaryaftList), under its other name (New joins them).
    Friend WithEvents TextboxX_chekad1 As Global.calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX29 As DevComponents.DotNetBar.LabelX
    Friend WithEvents چاپقراردادباجریمهفرمت2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents چاپقراردادبدونجریمهفرمت2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Closing the form ends this list window, and reset is not called first.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Reset clears all seven code fields and the t9–t12 boxes, then rebuilds the date range. It
    ''' ends by moving focus to t9, which leaves the form ready for new input.
    ''' </summary>
    Private Sub reset()
        code_g_daramad = 0
        code_k_daramad = 0
        code_m_daramad = 0
        code_t_daramad = 0
        code_t2_daramad = 0
        ' Each box is set to an empty string, not Nothing, so code that reads Text afterwards gets
        ' a non-null value.
        t9.Text = ""
        t9.Text = ""
        t10.Text = ""
        t11.Text = ""
        t12.Text = ""
        code_gv_daramad = 0
        code_zv_daramad = 0
        ' The range is built as text in year/month/day form from set_data.salmali, so a salmali of
        ' 1402 gives "1402/01/01" here and "1402/12/29" below (30 in a leap year). Both ends are rebuilt on every
        ' reset, so dates the user typed are discarded.
        t1.Text = set_data.salmali.ToString + "/01/01"
        ' Val turns salmali into a number, and a non-numeric value gives 0.
        ' PersianCalendar.GetDaysInMonth throws ArgumentOutOfRangeException for a year outside its
        ' supported range, so reset fails for such a value. ToString("00") keeps the day as two
        ' digits, for example 29.
        t2.Text = set_data.salmali.ToString + "/12/" + New System.Globalization.PersianCalendar().GetDaysInMonth(CInt(Val(set_data.salmali)), 12).ToString("00")
        ' Focus is set last so it lands on t9 after the other boxes have been filled.
        t9.Focus()
    End Sub
End Class
