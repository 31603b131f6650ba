Partial Public Class Form_filter_moro_pardakhta

    ''' <summary>Clears every filter box, so the list it narrows shows all rows again.</summary>
    Public Sub new_m_p()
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
