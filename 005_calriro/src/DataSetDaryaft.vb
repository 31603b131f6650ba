Partial Public Class DataSetDaryaft
End Class
