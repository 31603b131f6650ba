' Keeps one shared A_Frm_sal_mali form, disposing any earlier instance and showing a new one
' modally.
Partial Public Class set_data

#Region "To have PAttern For insert and update"

    Public Shared SAFrm_salmali As A_Frm_sal_mali

#End Region

#Region "LoadSalMali"
    Public Shared Sub LodeSalmali()
        Try
            ' On the first call the field is Nothing, and the empty Catch absorbs the resulting
            ' error.
            SAFrm_salmali.Dispose()
        Catch ex As Exception

        End Try
        SAFrm_salmali = New A_Frm_sal_mali
        Try
            SAFrm_salmali.ShowDialog()
        Catch ex As Exception
            Throw
        End Try
    End Sub

#End Region

End Class
