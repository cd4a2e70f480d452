Partial Public Class dsComponentMstr
    Partial Class ComponentsMstrDataTable
    End Class
End Class
