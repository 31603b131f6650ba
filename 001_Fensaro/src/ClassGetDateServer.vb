Imports System.Data.SqlClient

''' <summary>
''' The server's date and time, so every workstation stamps the same clock: asked of the SQL
''' Server the program works on (the system database's server); this machine's clock when that
''' server can't be reached.
''' </summary>
Public Class ClassGetDateServer
    Public Shared Function GetNetRemoteTOD(ByVal serverName As String) As DateTime
        Try
            If set_data.con_Sys.ConnectionString <> "" Then
                Using c As New SqlConnection(set_data.con_Sys.ConnectionString)
                    c.Open()
                    Return CDate(New SqlCommand("select CURRENT_TIMESTAMP", c).ExecuteScalar)
                End Using
            End If
        Catch ex As Exception
        End Try
        Return Now
    End Function
End Class
