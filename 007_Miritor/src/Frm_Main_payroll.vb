' Declares the controls, menu entries and fields of a designer-generated partial form, together
' with Win32 imports for system-menu editing and reading the local clock. Its two click handlers
' share one pattern: call setNoeNarmafzar, show another form through its default instance as a
' modal dialog, then dispose that instance. Because the field declarations use WithEvents, the
' Handles clauses on those handlers can wire them to the menu and sidebar items.
Imports System.IO
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Janus.Windows.GridEX
Imports comboBox_fensaro900411
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Main_payroll
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These are flag values for the wFlags argument of the user32 menu functions declared below.
    ''' MF_BYPOSITION makes nPosition a zero-based index instead of a command identifier. The flags
    ''' can be combined with Or.
    ''' </summary>
    Private Const MF_BYPOSITION As Integer = &H400
    Private Const MF_REMOVE As Integer = &H1000
    Private Const MF_DISABLED As Integer = &H2

    ''' <summary>
    ''' RemoveMenu detaches the item at nPosition from the menu identified by hMenu. When the item
    ''' opens a submenu, that submenu is detached but not destroyed.
    ''' </summary>
    Private Declare Function RemoveMenu Lib "user32" (ByVal hMenu As IntPtr, ByVal nPosition As Integer, ByVal wFlags As Integer) As IntPtr
    ''' <summary>
    ''' With bRevert False, this returns a handle to the window's system menu that can then be
    ''' edited. With True, the menu is reset to its default.
    ''' </summary>
    Private Declare Function GetSystemMenu Lib "user32" (ByVal hWnd As IntPtr, ByVal bRevert As Boolean) As IntPtr
    ''' <summary>
    ''' This returns the number of items in the menu, or -1 on failure. The last item's zero-based
    ''' index is the count minus one: with 7 items, MF_BYPOSITION must be given position 6 to reach
    ''' it.
    ''' </summary>
    Private Declare Function GetMenuItemCount Lib "user32" (ByVal hMenu As IntPtr) As Integer
    ''' <summary>
    ''' Menu edits are not shown on screen until the window's menu bar is redrawn, which this call
    ''' does.
    ''' </summary>
    Private Declare Function DrawMenuBar Lib "user32" (ByVal hwnd As IntPtr) As Boolean

    ''' <summary>
    ''' Every item here is declared WithEvents so that handler methods can attach to it with a
    ''' Handles clause rather than AddHandler.
    ''' </summary>
    Friend WithEvents pardakhteMaliat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pardakhteBime As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator31 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents pardakhteEydi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator32 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AsnadSadershodeh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents سندپرداختعلیالحسابToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents لیستحقوقجهتبانکToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents سازمانهایمرتبطToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents انواعاستخدامToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator33 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents اصلاحاطلاعاتورودیماهانهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents محاسباتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents محاسبهمعوقهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents گزارشمعوقهحقوقToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents راهنماToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The DotNetBar dock sites and bars hold sidebar panels, and the ButtonItem entries inside
    ''' them raise Click events such as the one ButtonItem15_Click handles.
    ''' </summary>
    Friend WithEvents DockSite3 As DevComponents.DotNetBar.DockSite
    Friend WithEvents DockSite4 As DevComponents.DotNetBar.DockSite
    Friend WithEvents DockSite1 As DevComponents.DotNetBar.DockSite
    Friend WithEvents Bar2 As DevComponents.DotNetBar.Bar
    Friend WithEvents PanelDockContainer2 As DevComponents.DotNetBar.PanelDockContainer
    Friend WithEvents SideBar1 As DevComponents.DotNetBar.SideBar
    Friend WithEvents SideBarPanelItem10 As DevComponents.DotNetBar.SideBarPanelItem
    Friend WithEvents ButtonItem23 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents SideBarPanelItem5 As DevComponents.DotNetBar.SideBarPanelItem
    Friend WithEvents ButtonItem16 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem18 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem17 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem19 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents SideBarPanelItem6 As DevComponents.DotNetBar.SideBarPanelItem
    Friend WithEvents ButtonItem20 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem21 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents SideBarPanelItem11 As DevComponents.DotNetBar.SideBarPanelItem
    Friend WithEvents ButtonItem24 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem25 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents SideBarPanelItem12 As DevComponents.DotNetBar.SideBarPanelItem
    Friend WithEvents ButtonItem26 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem27 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents SideBarPanelItem3 As DevComponents.DotNetBar.SideBarPanelItem
    Friend WithEvents ButtonItem15 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents DockContainerItem12 As DevComponents.DotNetBar.DockContainerItem
    Friend WithEvents DockSite2 As DevComponents.DotNetBar.DockSite
    Friend WithEvents DotNetBarManager1 As DevComponents.DotNetBar.DotNetBarManager
    Friend WithEvents DockSite7 As DevComponents.DotNetBar.DockSite
    Friend WithEvents DockSite8 As DevComponents.DotNetBar.DockSite
    Friend WithEvents DockSite9 As DevComponents.DotNetBar.DockSite
    Friend WithEvents DockSite10 As DevComponents.DotNetBar.DockSite
    Friend WithEvents ButtonItem22 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem28 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem31 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem32 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents عیدیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents وروداطلاعاتماهانهگروهیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents خصوصیاتعواملحقوقیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripStatusLabel10 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents حکمماموریتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonItem33 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents اطلاعاتپرسنلToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonItem34 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents سازمانهایمرتبطToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents وامToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تعرفسنواتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تنظیماتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents سندپرداختمزایاToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Private dt As DataTable
    Private Buffer As String
    Public sting1 As String
    Private Code As String

    Public info As Date
    Public s As String
    Public m As String
    Public date_r As String
    ''' <summary>
    ''' GetLocalTime writes the current local date and time into the caller's SYSTEMTIME structure.
    ''' It must be passed ByRef so that the values the API writes reach the caller.
    ''' </summary>
    Private Declare Sub GetLocalTime Lib "kernel32.dll" (ByRef lpSystemTime As SYSTEMTIME)
    Private p As Integer
    Private s2 As String
    Private directory As String
    Public sa As String
    Public saa As String
    Private ia As Integer

    ''' <summary>
    ''' This runs when the sidebar ButtonItem15 is clicked. It calls setNoeNarmafzar before the
    ''' dialog opens, so whatever that method sets is in place while the dialog runs.
    ''' </summary>
    Private Sub ButtonItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem15.Click
        setNoeNarmafzar()
        ' ShowDialog blocks this handler until the user closes the dialog.
        Form_amalkard_karbar.ShowDialog()
        ' A form shown with ShowDialog is hidden, not disposed, when it closes. Disposing the
        ' default instance here makes the next access to Form_amalkard_karbar build a fresh form
        ' rather than reuse the old state.
        Form_amalkard_karbar.Dispose()
    End Sub

    ''' <summary>
    ''' This handler follows the same order as ButtonItem15_Click: it calls setNoeNarmafzar first,
    ''' then opens K_Frm_Ahkam modally.
    ''' </summary>
    Private Sub حکمگروهیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles حکمگروهیToolStripMenuItem.Click
        setNoeNarmafzar()
        K_Frm_Ahkam.ShowDialog()
        ' Disposing the default instance after the dialog closes means the next click creates a
        ' new K_Frm_Ahkam, so no data entered earlier carries over.
        K_Frm_Ahkam.Dispose()
    End Sub
End Class
