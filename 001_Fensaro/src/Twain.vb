' Stands in for the TWAIN scanner interface the signature form (Frm_Emza) scans with. There is
' no scanner here: a scan finds no device and yields no images, so the form reports the scanner
' fault as it does when a real scanner fails.

''' <summary>The TWAIN data source manager session (no device is reachable here).</summary>
Public Class Twain
End Class

''' <summary>Scans pages to image files named path0.ext, path1.ext, ...</summary>
Public Class TwainHandler
    Public Property FilePath As String
    Public Property ShowIcon As Boolean

    ''' <summary>Looks again for scanner devices.</summary>
    Public Sub Refresh()
    End Sub

    ''' <summary>Scans every page the device holds; gives the files written (none without a device).</summary>
    Public Function ScanImages(ByVal path As String, ByVal extension As String) As List(Of String)
        Return New List(Of String)
    End Function
End Class
