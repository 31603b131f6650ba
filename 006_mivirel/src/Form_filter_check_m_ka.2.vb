Partial Public Class Form_filter_check_m_ka

    ''' <summary>Clears every filter box, so the cheque list it narrows shows all rows again.</summary>
    Public Sub hazf()
        Dim boxes As New Stack(Of Control)
        boxes.Push(Me)
        While boxes.Count > 0
            For Each c As Control In boxes.Pop().Controls
                If TypeOf c Is TextBox Then c.Text = ""
                boxes.Push(c)
            Next
        End While
    End Sub
End Class
