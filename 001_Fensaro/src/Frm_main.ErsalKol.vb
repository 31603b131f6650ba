Partial Public Class Frm_main

    ''' <summary>
    ''' Sends the village's accounts to the central reports database (the send items, and before
    ''' the consolidated reports open). The upload itself is the accounting module's (calriro
    ''' Form_ٍErsal.ErsalKol2), given the registered village and this year's fiscal year as the
    ''' accounting is opened on them (VorodMali); it does nothing for provinces the central database
    ''' does not take. The callers pass "".
    ''' </summary>
    Public Sub ErsalKol(ByVal s As String)
        Try
            Dim deh As DataTable = objDbfunctions.FunQry(" select * from show_dehyari   where sabt='1' ", ClsFunction.DataType.DataTable)
            If deh.Rows.Count = 1 Then
                calriro.set_data.code_a = Trim(deh.Rows(0)("code_a").ToString) : calriro.set_data.code_sh = Trim(deh.Rows(0)("code_sh").ToString)
                calriro.set_data.code_b = Trim(deh.Rows(0)("code_b").ToString) : calriro.set_data.code_da = Trim(deh.Rows(0)("code_da").ToString)
                calriro.set_data.code_dy = Trim(deh.Rows(0)("code_dy").ToString)
                calriro.set_data.salmali = Val(Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4))
                calriro.set_data.date_roze = set_data.date_roze
                calriro.set_data.buffer = Frm_vorod.buffer
            End If
            Dim f As New calriro.Form_ٍErsal
            f.ErsalKol2()
            f.Dispose()
        Catch ex As Exception
        End Try
    End Sub
End Class
