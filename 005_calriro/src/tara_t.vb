Partial Class tara_t
    Partial Public Class tarazDataTable

    End Class

End Class
