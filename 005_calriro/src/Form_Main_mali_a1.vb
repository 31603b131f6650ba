' Declares the controls and shared fields of a Windows Forms main window, with a menu strip,
' DotNetBar ribbon, bubble and explorer items, dock containers, text boxes, a timer, file dialogs,
' a status strip and a Janus form adorner. Every control field is declared WithEvents, so any
' method with a matching Handles clause receives that control's events once the field holds an
' instance. A group of Win32 declarations and flag constants supports reading the local time and
' editing or repainting the window's system menu through its native handle. The remaining fields
' hold form-wide state that is Nothing, False or zero until assigned. Under Option Compare Text,
' string comparisons with = and Like in this file ignore case and follow the culture's text sort
' order.
Option Compare Text
Imports JWModule
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data
Imports TextboxX_fensaroAll
Imports Fensaro
Imports System.Data.SqlClient
Imports Microsoft.Win32

Imports Fensaro_UpdateData
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Rendering
Imports System.Resources
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports System.IO.File
Imports System.Threading
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Main_mali_a1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a WithEvents field detaches the Handles-bound handlers from the old object and
    ''' attaches them to the new one, so a field reassigned to Nothing silently stops raising into
    ''' its handlers.
    ''' </summary>
    Friend WithEvents ExplorerBarGroupItem1 As DevComponents.DotNetBar.ExplorerBarGroupItem
    Friend WithEvents ButtonItem4 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem5 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ExplorerBarGroupItem2 As DevComponents.DotNetBar.ExplorerBarGroupItem
    Friend WithEvents ButtonItem1 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem2 As DevComponents.DotNetBar.ButtonItem
    ''' <summary>
    ''' The ToolStripMenuItem fields below are expected to hang under this strip. Clicking one
    ''' raises Click only on that item, so each needs its own handler or a shared Handles list.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents اطلاعاتپایهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents انتخابسالمالیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ایجادسالمالیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents مشخصاتشرکتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents تعریفسرفصلهایحسابداریToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تعریفحسابهایشناورToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents تعToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تعریفشرحهایثابتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ثبتاسنادToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents سندحسابداریToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents بستنحسابهایموقتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents سنداختتامیهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents سندافتتاحیهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents راهنماToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents exit1 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' RibbonBar, ControlContainerItem and DockContainerItem are DotNetBar layout items. A
    ''' ControlContainerItem hosts an ordinary Windows Forms control inside a DotNetBar bar.
    ''' </summary>
    Friend WithEvents RibbonBar3 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ControlContainerItem1 As DevComponents.DotNetBar.ControlContainerItem
    Friend WithEvents DockContainerItem5 As DevComponents.DotNetBar.DockContainerItem
    Friend WithEvents DockContainerItem2 As DevComponents.DotNetBar.DockContainerItem
    Friend WithEvents DockContainerItem4 As DevComponents.DotNetBar.DockContainerItem
    Friend WithEvents ControlContainerItem2 As DevComponents.DotNetBar.ControlContainerItem
    Friend WithEvents emkanat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tagiir_ramze_karbar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DockContainerItem1 As DevComponents.DotNetBar.DockContainerItem
    Friend WithEvents DockContainerItem3 As DevComponents.DotNetBar.DockContainerItem
    Friend WithEvents DockContainerItem7 As DevComponents.DotNetBar.DockContainerItem
    Friend WithEvents DockContainerItem8 As DevComponents.DotNetBar.DockContainerItem
    Friend WithEvents تعریفمراکزهزینهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents امکاناتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents انتخابشرکتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تعریفشرکتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The BubbleBar shows its buttons through tabs, so a BubbleButton only appears after it is
    ''' added to a BubbleBarTab.
    ''' </summary>
    Friend WithEvents BubbleBar1 As DevComponents.DotNetBar.BubbleBar
    Friend WithEvents BubbleBarTab1 As DevComponents.DotNetBar.BubbleBarTab
    Friend WithEvents BubbleButton4 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton5 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton6 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton7 As DevComponents.DotNetBar.BubbleButton
    ''' <summary>
    ''' Despite their names, these five fields are plain TextBox controls, not ToolStripTextBox
    ''' items. They cannot be added to a ToolStrip's Items collection without a host such as
    ''' ToolStripControlHost.
    ''' </summary>
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripTextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripTextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripTextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripTextBox4 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread through the message loop. Its handler can
    ''' touch controls directly, but a long-running handler freezes the window.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents امکاناتToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تهیهنسخهپشتیبانToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents بازیابینسخهپشتیبانToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents انتخابعکسپسزمینهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents حذفعکسپسزمینهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents FToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonItem29 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem30 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem31 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem32 As DevComponents.DotNetBar.ButtonItem
    ''' <summary>
    ''' ShowDialog returns DialogResult.OK only when the user confirms a file. FileName must not be
    ''' read as a valid path after Cancel.
    ''' </summary>
    Friend WithEvents dlgFileOpenBackground As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' Like the open dialog, this one only chooses a path. Writing the file is left to whatever
    ''' code reads FileName afterwards.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents تعریفدستهچکToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The adorner draws an Office-style frame over the form, so changes to the form's border or
    ''' caption may interact with it.
    ''' </summary>
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents نسخهHTMLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents نسخهPdfToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DaramadPishnahadi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JariPishnahadi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OmraniPishnahadi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Mosavabekolli As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DaramadMosavab As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents jariMosavab As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OmraniMosavab As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MotamemDaramad As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MotamemHazineJari As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MotamemHazineOmrani As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ثبتبوجهپیشنهادیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ثبتاصلاحومتممبودجهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents اصلاحومتممدرآمدهاToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents اصلاحومتمممصوبهزینههایجاریToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents اصلاحومتمممصوبهزینههایعمرانیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ثبتاصلاحومتمممصوببودجهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ToolStripStatusLabel1 and the separator further down are the items expected inside this
    ''' status strip. Text assigned to the label shows at the bottom of the window.
    ''' </summary>
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripSeparator26 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents عودتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents اولدورهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents اولدورهبرگشتیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents تعریفاقساطToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonItem51 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents گزارشصورتریزاقلامToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents گزارشمعاملاتفصلیToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents بستنحسابهایبودجهایToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonItem52 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem53 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem54 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem55 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Asnaddaryafti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonItem56 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents کارتابلToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonItem57 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents درخواستوجهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تخصیصوجهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator27 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator28 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents مروردریافتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents قراردادToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonItem58 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents مروراعتباراتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ثبتدرآمدپایانهمودیانToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents گزارشدرآمدپایانهمودیانToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Public Boolean, so it starts False and any code holding a reference to the form can set it.
    ''' </summary>
    Public TestSabt As Boolean
    ''' <summary>
    ''' Public String starting as Nothing. Code that reads it before assignment must allow for
    ''' Nothing rather than an empty string.
    ''' </summary>
    Public date_r As String
#Region "removemenu"
    ''' <summary>
    ''' MF_BYPOSITION makes RemoveMenu treat nPosition as a zero-based item index instead of a
    ''' command identifier. With an item count of 7, for example, the last item sits at position 6.
    ''' </summary>
    Const MF_BYPOSITION As Int32 = &H400
    ''' <summary>
    ''' Passed in wFlags together with MF_BYPOSITION, combined with Or, to take an item out of the
    ''' menu.
    ''' </summary>
    Const MF_REMOVE As Int32 = &H1000
    ''' <summary>
    ''' Marks a menu item disabled so it cannot be chosen. The value differs from MF_REMOVE, so the
    ''' two flags can be combined with Or.
    ''' </summary>
    Const MF_DISABLED As Int32 = &H2
    ''' <summary>
    ''' ByRef is required because GetLocalTime writes the current local date and time into the
    ''' caller's structure rather than returning it.
    ''' </summary>
    Private Declare Sub GetLocalTime Lib "kernel32.dll" (ByRef lpSystemTime As SYSTEMTIME)
    ''' <summary>
    ''' The Win32 function returns zero on failure, which arrives here as IntPtr.Zero. Positions
    ''' shift down after each removal, so removing several items by position must go from the
    ''' highest index down.
    ''' </summary>
    Private Declare Function RemoveMenu Lib "user32" (ByVal hMenu As IntPtr, ByVal nPosition As Int32, ByVal wFlags As Int32) As IntPtr
    ''' <summary>
    ''' With bRevert False this returns the window menu's handle for editing. With True the menu is
    ''' reset to its default and no usable handle comes back.
    ''' </summary>
    Private Declare Function GetSystemMenu Lib "user32" (ByVal hWnd As IntPtr, ByVal bRevert As Boolean) As IntPtr
    ''' <summary>
    ''' Returns the number of items in the menu, or -1 if the handle is invalid. Subtracting 1 from
    ''' -1 gives -2, which RemoveMenu rejects, so the result should be checked first.
    ''' </summary>
    Private Declare Function GetMenuItemCount Lib "user32" (ByVal hMenu As IntPtr) As Int32
    ''' <summary>
    ''' The window does not repaint its menu on its own after RemoveMenu, so this call is needed for
    ''' the change to become visible.
    ''' </summary>
    Private Declare Function DrawMenuBar Lib "user32" (ByVal hwnd As IntPtr) As Boolean
#End Region

    ''' <summary>
    ''' Dim at class level makes this field Private. It stays Nothing until an Encrypt instance is
    ''' assigned, and calling a member before that throws NullReferenceException.
    ''' </summary>
    Dim Encryptor As Encrypt
    Dim p As Integer

    ''' <summary>
    ''' Private, unlike the Public string fields below, so only code inside this class can read or
    ''' change it.
    ''' </summary>
    Dim s2 As String
    ''' <summary>
    ''' Public String field that other forms can read or overwrite through a reference to this form.
    ''' It is Nothing until set.
    ''' </summary>
    Public sting1 As String
    ''' <summary>
    ''' Private String that starts as Nothing and is visible only to this class.
    ''' </summary>
    Dim buffer As String
    Public info As Date
    Public s As String
    Public m As String
    ''' <summary>
    ''' A Const declared without a modifier inside a class is Private. Its value is built into every
    ''' use when compiled, so changing it needs a rebuild rather than a configuration change.
    ''' </summary>
    Const _DATABASE As String = "calriro_dehyari"
    ''' <summary>
    ''' Public String that is Nothing until assigned. Readers outside the form should check for
    ''' Nothing before using it.
    ''' </summary>
    Public Helpe_Name As String
    ''' <summary>
    ''' Public DataTable reference that is Nothing until assigned. Any caller can swap the whole
    ''' table, and rows added through one reference are seen through every reference to the same
    ''' table.
    ''' </summary>
    Public dtab As DataTable

    Public sa As String
    Public saa As String
    Dim ia As Integer
End Class
