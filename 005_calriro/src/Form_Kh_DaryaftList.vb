' Declares the controls and state of a Windows Forms list window built on Janus and DotNetBar
' controls, and holds two of its handlers. Seven public integer codes sit beside the controls as
' state that reset zeroes, and since they are Public, other code can set them too. The close
' button ends the form. reset clears the codes and four text boxes, writes a default date range
' for the year in set_data.salmali into t1 and t2, and moves focus to t9. Option Compare Text
' makes string comparisons in this file use text, case-insensitive order.
Option Compare Text

Imports Janus.Windows
Imports Janus.Windows.GridEX
Imports Janus.Data.OleDb
Imports Janus.Windows.Common
Imports Janus.Windows.EditControls
Imports Excel = Microsoft.Office.Interop.Excel
Imports Bravara
Imports Miritor
Imports calriro.fensaroTexbox

Partial Public Class Form_Kh_DaryaftList
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declaring the controls WithEvents lets methods attach to their events through Handles
    ''' clauses, as the close button's Click handler does below.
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
    ''' <summary>
    ''' t1 and t2 use the project's own TextboxX_fensaro type, and reset writes the start and end
    ''' dates of the default range into them.
    ''' </summary>
    Friend WithEvents t2 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t1 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents چاپمستقیمباسربرکToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents چاپمستقیمبدونسربرگToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextboxX_fensaro1 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents چاپقراردادباجریمهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents چاپقراردادبدونجریمهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelX28 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextboxX_fensaro2 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX29 As DevComponents.DotNetBar.LabelX
    Friend WithEvents چاپقراردادباجریمهفرمت2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents چاپقراردادبدونجریمهفرمت2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' reset sets all seven of these integer codes back to 0, so 0 is their cleared state.
    ''' </summary>
    Public code_g_daramad As Integer
    Public code_k_daramad As Integer
    Public code_m_daramad As Integer
    Public code_t_daramad As Integer
    Public code_t2_daramad As Integer
    Public code_gv_daramad As Integer
    Public code_zv_daramad As Integer


    ''' <summary>
    ''' The handler does no work of its own before calling Close.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Restores the starting state in a fixed order: it clears the codes and text boxes first and
    ''' then writes the date range.
    ''' </summary>
    Private Sub reset()
        code_g_daramad = 0
        code_k_daramad = 0
        code_m_daramad = 0
        code_t_daramad = 0
        code_t2_daramad = 0
        t9.Text = ""
        t9.Text = ""
        t10.Text = ""
        t11.Text = ""
        t12.Text = ""
        code_gv_daramad = 0
        code_zv_daramad = 0
        ' The range is rebuilt from set_data.salmali on every reset, so the default always spans
        ' that year from month 01 day 01 to the last day of month 12. With salmali 1400 the boxes read
        ' "1400/01/01" and "1400/12/29". The "yyyy/MM/dd" text layout with zero-padded parts must
        ' match whatever parses these boxes.
        t1.Text = set_data.salmali.ToString & "/01/01"
        ' The end day comes from PersianCalendar for month 12 of the year that Val parses from
        ' salmali, so it follows that year's length, and ToString("00") keeps it two digits.
        t2.Text = set_data.salmali.ToString & "/12/" & New System.Globalization.PersianCalendar().GetDaysInMonth(CInt(Val(set_data.salmali)), 12).ToString("00")

        ' Focus is set last, so typing starts in t9 once every box holds its reset value.
        t9.Focus()
    End Sub
End Class
