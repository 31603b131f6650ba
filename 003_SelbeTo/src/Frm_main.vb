' Declares the main window as a Windows Forms form that holds the menu bar, its menu items, a
' status strip of labels and separators, two timers, two picture boxes and a ribbon-style adorner,
' all in WithEvents fields. Event handlers in the class that use Handles clauses attach to each
' control as soon as its field is assigned. The constructor only runs InitializeComponent, and
' each control field stays Nothing until that runs. The form also keeps an encryption helper,
' several string fields, five public code fields that other code can read and set, a Date field
' and a declaration of the Win32 GetLocalTime function. The imports of ToolStripMenuItem,
' ToolStripStatusLabel and Color let their shared members be used without the type name.
Imports System.Windows.Forms.ToolStripMenuItem
Imports CrystalDecisions.Shared
Imports System.Windows.Forms.ToolStripStatusLabel
Imports System.Data.SqlClient
Imports System.Drawing.Color
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because menu items are declared WithEvents, any method here with a Handles clause on their
    ''' events is wired up when the field is set. It is unwired again if the field is replaced or
    ''' set to Nothing.
    ''' </summary>
    Friend WithEvents راهنماToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents مشاهدهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents دربارهماToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents تغییررمزکاربرToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تغییرکاربرToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread through the message loop, so a Tick handler
    ''' can change labels or other controls directly without Invoke. A handler that blocks freezes
    ''' the whole window for as long as it runs.
    ''' </summary>
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents اطلاعاتپایهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents مدیریتشرکتهاToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تعریفگروهکاربرToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator26 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The order in which these labels and separators appear on StatusStrip1 comes from the order
    ''' they are added to its Items collection, not from the order of these field declarations.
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
    ''' <summary>
    ''' The named menu items only show once they are added to this strip's Items, or to a parent
    ''' item's DropDownItems.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripMenuItem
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
    Friend WithEvents تهیهنسخهپشتیبانجزئیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents گزارشاتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents گزارشاتتجمیعیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents انتخابسالمالیToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents لیستارسالهاToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' The designer builds a menu item's field name from its text plus ToolStripMenuItem, so
    ''' renaming the field does not change what the user sees. Changing the text does not rename the
    ''' field either.
    ''' </summary>
    Friend WithEvents اصلاحیهومتممپیشنهادیومصوبکلیهدهیاریهاToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تفریغبودجهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents بودجهیکدهیاریToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents گزارشاتفرمتمالیچکادToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents گزارشاتحسابداریToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ترازآزمایشیکلیهدهیاریهاToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ترازآزمایشییکدهیاریToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents اسنادیکدهیاریToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents دفاتریکدهیاریToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تفریقبودجهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ترازToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents اسنادToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents بانکهاToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents گزارشبودجهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents عملکردمالیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' A class-level Dim is a Private field. Encryptor is created before the constructor body runs,
    ''' so it is already available to InitializeComponent and to every handler.
    ''' </summary>
    Dim Encryptor As New Encrypt
    ''' <summary>
    ''' These strings start as Nothing. VB concatenation and the = operator treat Nothing like an
    ''' empty string, but calling a member such as Length on them before assignment throws.
    ''' </summary>
    Dim s2 As String
    Dim s As String
    Dim m As String
    ''' <summary>
    ''' These are Public fields, so any code holding a reference to this form can read or overwrite
    ''' them directly. Each one is Nothing until some code assigns it.
    ''' </summary>
    Public code_a As String
    Public code_sh As String
    Public code_da As String
    Public code_b As String
    Public code_dy As String
    ''' <summary>
    ''' SYSTEMTIME is passed ByRef so that GetLocalTime can fill it with the current local date and
    ''' time, as set by the machine's time zone. The structure must match the Win32 layout of eight
    ''' 16-bit fields in order, or the values read back will not line up with their names.
    ''' </summary>
    Private Declare Sub GetLocalTime Lib "kernel32.dll" (ByRef lpSystemTime As SYSTEMTIME)
    ''' <summary>
    ''' Date is a value type, so info holds Date.MinValue until it is assigned. In VB, comparing it
    ''' with Nothing compares it with that same value.
    ''' </summary>
    Dim info As Date

    ''' <summary>
    ''' InitializeComponent comes first so that the control fields exist and their Handles wiring is
    ''' in place before any further setup added here reads or changes them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
