' Declares the fields of the main window: menu items, DotNetBar ribbon buttons, a Janus form
' adorner, a menu strip, a status strip of labels and separators, a picture box, a text box, two
' plain buttons and save and folder dialogs, all as Friend WithEvents so Handles clauses can bind
' their events. A few public strings and a Boolean hold values that any code with a reference to
' the form can read or set. The threads region imports the Win32 GetLocalTime function, which
' fills a SYSTEMTIME passed by reference with the local clock. Option Compare Text makes =, <>,
' Like and InStr here compare by current culture ignoring case, so "Abc" = "ABC" is True.
Option Compare Text

#Region "Imports"

Imports System.Data.SqlClient
Imports mivirel
Imports fensaro_secretariat
Imports Bravara
Imports SelbeTo
Imports Miritor
Imports calriro
Imports System.Runtime.InteropServices
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json
Imports fensaro.DataBase
Imports FensaroOnline

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each menu item is Nothing until something assigns it. Because the field is WithEvents,
    ''' assigning a new item detaches Handles-bound handlers from the old item and attaches them to
    ''' the new one.
    ''' </summary>
    Friend WithEvents راهنماToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents مشاهدهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents دربارهماToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Separators are ordinary ToolStrip items. Their visible position comes from the order they
    ''' are added to a strip's Items collection, not from the order of these declarations.
    ''' </summary>
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' ButtonX is the DotNetBar button type and is distinct from the two System.Windows.Forms
    ''' buttons declared further down, so code that walks all buttons by type must look for both
    ''' types.
    ''' </summary>
    Friend WithEvents ButtonX2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnHesabSazman As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX13 As DevComponents.DotNetBar.ButtonX
    ''' <summary>
    ''' RibbonClientPanel is a DotNetBar container. Controls added to its Controls collection are
    ''' laid out inside it and are disposed along with it.
    ''' </summary>
    Friend WithEvents RibbonClientPanel1 As DevComponents.DotNetBar.Ribbon.RibbonClientPanel
    Friend WithEvents BtnHogog As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX7 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents تغییررمزکاربرToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تغییرکاربرToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtnHesabDeh As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnHesabShahr As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX6 As DevComponents.DotNetBar.ButtonX
    ''' <summary>
    ''' The Janus OfficeFormAdorner sits beside the DotNetBar controls, so this form draws on two
    ''' separate third-party control libraries at once.
    ''' </summary>
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents ButtonX11 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnDabirkhane As DevComponents.DotNetBar.ButtonX
    Friend WithEvents اطلاعاتپایهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents مدیریتشرکتهاToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تعریفگروهکاربرToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator26 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Status labels are declared out of numeric sequence, for example 1, 7, 2, 8, 3, 6, 4, 5.
    ''' Neither the number nor the declaration order sets where a label appears; its index in the
    ''' status strip's Items collection does.
    ''' </summary>
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel10 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel9 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel12 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel11 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A menu item appears only after it is added to the Items of a strip like this one, or to the
    ''' DropDownItems of a parent item.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' StatusStrip1 holds whichever labels and separators are added to its Items. Setting a label's
    ''' Text updates only that label's display.
    ''' </summary>
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel13 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel14 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel15 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel16 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel17 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel18 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel19 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator27 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel21 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents تنظیماتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents تنضیماتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtnModiriatDeh As DevComponents.DotNetBar.ButtonX
    Friend WithEvents تهیهنسخهپشتیبانجزئیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Button1 and Button2 are standard WinForms buttons rather than the ButtonX type used above,
    ''' so their appearance and properties follow the base library, not DotNetBar.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents تبدیلبودجهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents مازادکسریToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonGdeh1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents آپدیتکددهیاری96ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents چاپفاکتورToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The file chosen in SaveFileDialog1 should be read from FileName only after ShowDialog
    ''' returns DialogResult.OK. On Cancel, the call returns without any file having been chosen.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' FolderBrowserDialog1 reports the chosen folder through SelectedPath, which is meaningful
    ''' only after ShowDialog returns DialogResult.OK.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents آپدیتکددریافتدهیاریهاToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents آپدیتدستهچکToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ماشینحسابToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents آپدیتحداقلحقوقToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تعریفجانشینToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents آپدیتشهرداریToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ارسالToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ارسالبهسامانهدهیاریToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ارسالبهسامانهاردبیلToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ارسالشهرداریآذربایجانشرقیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ButtonX1 is another DotNetBar button. Like every WithEvents field here, its handlers follow
    ''' whatever instance the field currently holds.
    ''' </summary>
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX

#Region "Fields"
    ''' <summary>
    ''' s2 is a bare public field rather than a property, so any code holding the form reference can
    ''' overwrite it directly and no change notification is raised. It is Nothing until assigned.
    ''' </summary>
    Public s2 As String
    ''' <summary>
    ''' All five strings start as Nothing. In VB, = treats Nothing as an empty string, so code_a =
    ''' "" is True while code_a is still unset; only Is Nothing separates the two. Under Option
    ''' Compare Text, code_sh = "ab" is also True when code_sh holds "AB".
    ''' </summary>
    Public code_a As String, code_sh As String, code_da As String, code_b As String, code_dy As String
    ''' <summary>
    ''' ChekKarbar defaults to False, so any read made before it is assigned sees False.
    ''' </summary>
    Public ChekKarbar As Boolean

#End Region

#Region "threads"
    'براي فراخواني دستور خاص در تايم معين

    Private Declare Sub GetLocalTime Lib "kernel32.dll" (ByRef lpSystemTime As SYSTEMTIME)
#End Region

End Class
