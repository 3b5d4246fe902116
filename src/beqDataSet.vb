Partial Public Class beqDataSet
End Class
