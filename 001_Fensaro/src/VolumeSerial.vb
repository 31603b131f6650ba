' The volume serial number the licence is bound to (kernel32 GetVolumeInformation, and the
' Scripting.FileSystemObject drive the sign-in form asks for). Where kernel32 is missing (Mono on
' Linux) the serial is taken from this machine's id (/etc/machine-id), so it stays per machine.
Imports System.Runtime.InteropServices

Public Module VolumeSerial
    Private Declare Function GetVolumeInformationA Lib "Kernel32" (ByVal lpRootPathName As String, ByVal lpVolumeNameBuffer As String, ByVal nVolumeNameSize As Int32, ByRef lpVolumeSerialNumber As Int32, ByRef lpMaximumComponentLength As Int32, ByRef lpFileSystemFlags As Int32, ByVal lpFileSystemNameBuffer As String, ByVal nFileSystemNameSize As Int32) As Int32

    Public Function GetVolumeInformation(ByVal lpRootPathName As String, ByRef lpVolumeNameBuffer As String, ByVal nVolumeNameSize As Int32, ByRef lpVolumeSerialNumber As Int32, ByRef lpMaximumComponentLength As Int32, ByRef lpFileSystemFlags As Int32, ByRef lpFileSystemNameBuffer As String, ByVal nFileSystemNameSize As Int32) As Int32
        Try
            Return GetVolumeInformationA(lpRootPathName, lpVolumeNameBuffer, nVolumeNameSize, lpVolumeSerialNumber, lpMaximumComponentLength, lpFileSystemFlags, lpFileSystemNameBuffer, nFileSystemNameSize)
        Catch ex As Exception When TypeOf ex Is DllNotFoundException OrElse TypeOf ex Is EntryPointNotFoundException
            lpVolumeSerialNumber = MachineSerial()
            Return 1
        End Try
    End Function

    Friend Function MachineSerial() As Int32
        For Each f In {"/etc/machine-id", "/var/lib/dbus/machine-id"}
            If IO.File.Exists(f) Then
                Dim id As String = IO.File.ReadAllText(f).Trim()
                If id.Length >= 8 Then Return Convert.ToInt32(id.Substring(0, 8), 16)
            End If
        Next
        Return 0
    End Function
End Module

''' <summary>Scripting.FileSystemObject: the drive a path lies on and its serial number.</summary>
<ProgId("Scripting.FileSystemObject")>
Public Class FileSystemObject
    Public Function GetDriveName(ByVal path As String) As String
        Return IO.Path.GetPathRoot(IO.Path.GetFullPath(path))
    End Function

    Public Function GetDrive(ByVal name As String) As Drive
        Return New Drive With {.Name = name, .IsReady = IO.Directory.Exists(name)}
    End Function

    Public Class Drive
        Public Property Name As String
        Public Property IsReady As Boolean
        Public ReadOnly Property SerialNumber As Int32
            Get
                Dim serial As Int32
                GetVolumeInformation(Name, "", 0, serial, 0, 0, "", 0)
                Return serial
            End Get
        End Property
    End Class
End Class
