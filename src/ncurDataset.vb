Partial Public Class ncurDataset
End Class
