''' <summary>The date and time on the database server, so that every workstation dates vouchers alike.</summary>
Public Class ClassGetDateServer
    ''' <summary>The server's current date and time (asked of the company database's server); this machine's when it can't be asked.</summary>
    Public Shared Function GetNetRemoteTOD(ByVal server As String) As Date
        Try
            Dim cmd As New SqlClient.SqlCommand("select getdate()", ClsFunction.setcon())
            Return CDate(cmd.ExecuteScalar)
        Catch ex As Exception
            Return Now
        End Try
    End Function
End Class
