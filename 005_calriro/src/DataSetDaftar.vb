Partial Class DataSetDaftar
    Partial Class sanadADataTable
    End Class
End Class
