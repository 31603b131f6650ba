Partial Public Class Frm_main

    ''' <summary>
    ''' Sends the village's accounts to the central reports database before the consolidated
    ''' reports open. The upload itself is the accounting module's (calriro Form_ٍErsal.ErsalKol2),
    ''' run on the session the accounting module was given; it does nothing for provinces the
    ''' central database does not take. The callers pass "".
    ''' </summary>
    Public Sub ErsalKol(ByVal s As String)
        Try
            Dim f As New calriro.Form_ٍErsal
            f.ErsalKol2()
            f.Dispose()
        Catch ex As Exception
        End Try
    End Sub
End Class
