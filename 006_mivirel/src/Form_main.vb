' Main form's shared fields, Win32 system-menu and clock imports, and its own SQL connection; the
' constructor builds the designer controls.
Imports Microsoft.Office.Interop.Excel
Imports System.IO
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Partial Public Class Form_main
    Public data1 As String
    Dim directory As String = ""
    Dim p As Integer
    Dim info As SYSTEMTIME
    Dim str1 As String
    Dim s As String
    Dim m As String
    Dim ChekKarbar As Boolean = True

    ''' <summary>
    ''' Win32 menu flags for RemoveMenu; MF_BYPOSITION makes nPosition a zero-based item index.
    ''' </summary>
    Const MF_BYPOSITION As Integer = &H400
    Const MF_REMOVE As Integer = &H1000
    Const MF_DISABLED As Integer = &H2
    ''' <summary>
    ''' Runs when the form is constructed, so Form_voroda.con must already exist; only its
    ''' connection string is reused, in a separate connection.
    ''' </summary>
    Dim con As New SqlConnection(Form_voroda.con.ConnectionString)
    Private Declare Sub GetLocalTime Lib "kernel32.dll" (ByRef lpSystemTime As SYSTEMTIME)
    Private Declare Function RemoveMenu Lib "user32" (ByVal hMenu As IntPtr, ByVal nPosition As Integer, ByVal wFlags As Integer) As IntPtr
    Private Declare Function GetSystemMenu Lib "user32" (ByVal hWnd As IntPtr, ByVal bRevert As Boolean) As IntPtr
    Private Declare Function GetMenuItemCount Lib "user32" (ByVal hMenu As IntPtr) As Integer
    Private Declare Function DrawMenuBar Lib "user32" (ByVal hwnd As IntPtr) As Boolean
    Dim backgroundImage1 As System.Drawing.Image
    Dim sting1 As String
    ''' <summary>
    ''' Read once at construction, so later directory changes do not update it.
    ''' </summary>
    Dim buffer As String = Environment.CurrentDirectory
    Dim bazyabi As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
