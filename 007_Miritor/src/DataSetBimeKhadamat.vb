Partial Class DataSetBimeKhadamat
    Partial Public Class Bime1DataTable

    End Class

End Class
