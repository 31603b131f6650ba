Partial Class DataSetDaftarT
    Partial Class daftar_tafslilADataTable
    End Class

End Class
