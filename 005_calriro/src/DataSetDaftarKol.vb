Partial Class DataSetDaftarKol

    Partial Class daftar_kolADataTable

    End Class

End Class
